Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.IO

Public Class lblWarining
    ''' <summary>
    ''' Built fresh in btnImport_Click for the chosen workbook and only set to Nothing when the form
    ''' closes.
    ''' </summary>
    Dim _connection As OleDbConnection
    Dim da As OleDbDataAdapter
    Dim _command As OleDbCommand
    ''' <summary>
    ''' Holds the imported sheet as table 0, named "sheet1". The upload timer deletes rows from it
    ''' as they are inserted, so its row count is always the number still waiting to be uploaded.
    ''' </summary>
    Dim ds_Product As New DataSet
    ''' <summary>
    ''' These three flags are passed to wf_CheckModuleRights and read right afterwards to enable or
    ''' disable the toolbar items and the Import button.
    ''' </summary>
    Dim bw_Add As Boolean
    Dim bw_Modify As Boolean
    Dim bw_Delete As Boolean
    ''' <summary>
    ''' Row count captured when Save is pressed. It stays fixed during the upload and is the
    ''' denominator of the "n/total" progress text.
    ''' </summary>
    Dim Wl_totalCount As Long

    ''' <summary>
    ''' Maps the rights flags onto toolbar items 0, 1 and 2 and onto the Import button. When
    ''' gl_ProfileID is -1 nothing is changed, so the controls keep their designer state. It runs on
    ''' Load and on New.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            'Check for the Rights
            If gl_ProfileID <> -1 Then
                wf_CheckModuleRights(18, bw_Add, bw_Modify, bw_Delete)

                If bw_Add = False Then
                    'Checking Add Rights
                    TlStrip.Items.Item(0).Enabled = False
                    TlStrip.Items.Item(1).Enabled = False

                    btnImport.Enabled = False
                    ' Load and New both set btnSave to False right after this call, so Save only
                    ' becomes usable after a successful import.
                    btnSave.Enabled = True    'As  To Avoid useless disabling of the Save Button
                ElseIf bw_Add = True Then
                    TlStrip.Items.Item(0).Enabled = True
                    TlStrip.Items.Item(1).Enabled = True

                    btnImport.Enabled = True
                End If

                If bw_Modify = False And bw_Add = False Then
                    'Checking modify Rights 
                    TlStrip.Items.Item(1).Enabled = False

                ElseIf bw_Modify = True And bw_Add = True Then
                    TlStrip.Items.Item(1).Enabled = True

                End If


                ' Item 2 follows the delete flag alone.
                If bw_Delete = False Then
                    'Checking Delete Rights
                    TlStrip.Items.Item(2).Enabled = False
                ElseIf bw_Delete = True Then
                    TlStrip.Items.Item(2).Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


    Private Function wf_HeaderValidation(ByVal FileName As String) As Boolean
        Dim xlWorkB As Microsoft.Office.Interop.Excel.Workbook
        Dim SelectedFileName As String
        Dim IsHeaderValid As Boolean
        Dim oExcel As Microsoft.Office.Interop.Excel.Application
        Dim xlWorkS As Microsoft.Office.Interop.Excel.Worksheet
        Dim ActiveCellVal As Object

        Try
            SelectedFileName = FileName
            oExcel = New Microsoft.Office.Interop.Excel.Application
            xlWorkB = oExcel.Workbooks.Open(SelectedFileName)
            Try
                ' The sheet must be named Sheet1, the same name the OleDb query later reads as
                ' [Sheet1$].
                xlWorkS = xlWorkB.Worksheets("Sheet1")
            Catch ex As Exception
                MsgBox("Please Check The Excel Sheet Name", MsgBoxStyle.Critical, "EQMS")
                ' Exit Function still runs the outer Finally, so Excel is shut down here too.
                Exit Function
            End Try

            ActiveCellVal = xlWorkS.Cells(1, 1).Value
            If ActiveCellVal = "ProductName" Then
                IsHeaderValid = True
            Else
                IsHeaderValid = False
                MsgBox("Please correct the Header Name From  " & ActiveCellVal & "  To ProductName", MsgBoxStyle.Critical, "EQMS")
                ' Exit Try skips the remaining header checks and the Return, so the function ends
                ' with False after Finally.
                Exit Try
            End If

            ActiveCellVal = xlWorkS.Cells(1, 2).Value
            If ActiveCellVal = "ProductCode" Then
                IsHeaderValid = True
            Else
                IsHeaderValid = False
                MsgBox("Please correct the Header Name From  " & ActiveCellVal & "  To ProductCode", MsgBoxStyle.Critical, "EQMS")
                Exit Try
            End If

            ActiveCellVal = xlWorkS.Cells(1, 3).Value
            If ActiveCellVal = "ProductDescription" Then
                IsHeaderValid = True
            Else
                IsHeaderValid = False
                MsgBox("Please correct the Header Name From  " & ActiveCellVal & "  To ProductDescription", MsgBoxStyle.Critical, "EQMS")
                Exit Try
            End If

            ActiveCellVal = xlWorkS.Cells(1, 4).Value
            If ActiveCellVal = "ProductPrice" Then
                IsHeaderValid = True
            Else
                IsHeaderValid = False
                MsgBox("Please correct the Header Name From  " & ActiveCellVal & "  To ProductPrice", MsgBoxStyle.Critical, "EQMS")
                Exit Try
            End If

            ' The return value is fixed here. Resetting IsHeaderValid to False in Finally does not
            ' change what the caller receives.
            Return IsHeaderValid
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            SelectedFileName = Nothing
            IsHeaderValid = False
            xlWorkS = Nothing
            If xlWorkB IsNot Nothing Then xlWorkB.Close()
            xlWorkB = Nothing
            If oExcel IsNot Nothing Then oExcel.Quit()
            oExcel = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Walks the imported rows and requires a non-null ProductName and a numeric ProductPrice. The
    ''' first bad row stops the check with a message and a False result. An empty table never enters
    ''' the loop, leaves IsDataValid False, and so is rejected.
    ''' </summary>
    Private Function wf_DataValidation() As Boolean
        Dim dr As DataRow
        Dim iCount As Int32
        Dim IsDataValid As Boolean

        Try
            ' Starts at 2 because sheet row 1 holds the headers. The n-th data row is therefore
            ' sheet row n+1. For example, a bad price in the third data row is reported as D4.
            iCount = 2
            For Each dr In ds_Product.Tables(0).Rows
                If IsDBNull(dr("ProductName")) Then
                    IsDataValid = False
                    MsgBox("Data Mismatch.Please enter numeric data in ProductPrice At the position A: " & iCount, MsgBoxStyle.Critical, "EQMS")
                    Exit Try
                Else
                    IsDataValid = True
                End If
                If IsNumeric(dr("ProductPrice")) = True Then
                    IsDataValid = True
                Else
                    IsDataValid = False
                    MsgBox("Data Mismatch.Please enter numeric data in ProductPrice At the position D: " & iCount, MsgBoxStyle.Critical, "EQMS")
                    Exit Try
                End If
                iCount = iCount + 1
            Next
            Return IsDataValid
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function
    ''' <summary>
    ''' Assumes the grid has at least four columns in the order name, code, description, price. It
    ''' is applied both to the empty schema grid and to the imported sheet. If there are fewer
    ''' columns, the index throws and the error is shown.
    ''' </summary>
    Private Sub wp_AddTableStyles()

        Try
            With Me.grdProduct
                .Columns(0).HeaderText = "Product Name"
                .Columns(0).Width = 256
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Product Code"
                .Columns(1).Width = 200
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Description"
                .Columns(2).Width = 350
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Price"
                .Columns(3).Width = 150
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' The WHERE 1 &lt;&gt; 1 condition matches no rows, so only the column layout is bound. The
    ''' grid then shows empty headers before anything is imported.
    ''' </summary>
    Private Sub wp_GiveHeaderNameToGrid()
        Dim StrSql As String
        Try
            StrSql = String.Empty

            StrSql = "SELECT ProdName,ProdCode,ProdDescription,ProdPrice  FROM Product WHERE 1 <> 1"
            Me.grdProduct.DataSource = clsDataStore.Access.FillStatement(StrSql)
            wp_AddTableStyles()
            StrSql = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            Me.TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub frmUpload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            Me.Cursor = Cursors.WaitCursor
            wp_CheckRightsOnLoad()
            wp_GiveHeaderNameToGrid()

            lblWarning.Text = "Warning!!! Upload supports predefined format as prescribed by Galbetia. For more details visit www.vendor.example OR contact support@vendor.example."
            txtSelectFileName.Text = ""
            btnImport.Focus()
            btnSave.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ' The cursor is restored even when a step above fails.
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub
    ''' <summary>
    ''' Drops the shared form reference and the import objects. Nothing is disposed here; they are
    ''' only set to Nothing.
    ''' </summary>
    Private Sub frmUpload_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ObjFrmUploadProduct = Nothing
            _connection = Nothing
            da = Nothing
            _command = Nothing
            ds_Product = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Import flow: pick an .xls file, check its headers through Excel, read Sheet1 through Jet
    ''' OleDb into ds_Product, check the data, then bind the grid. If the dialog is cancelled,
    ''' FileName is empty, so only the text box is cleared.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim ofd As New OpenFileDialog
        Dim filename As String
        Dim _connString As String
        Dim bl_IsHeaderValid As Boolean

        Try
            ofd.Filter = "Excel Document (*.xls)|*.xls"                  'to filter the file type
            ofd.ShowDialog()                 'to show the dialog box for opening file

            filename = ofd.FileName.ToString                  'to convert filename to string to prevent error             
            txtSelectFileName.Text = filename

            If filename <> "" Then
                bl_IsHeaderValid = wf_HeaderValidation(filename)
                If bl_IsHeaderValid = True Then
                    ' Jet's Excel 8.0 driver treats the first sheet row as column names by
                    ' default. That is why the rows expose ProductName, ProductCode and the other
                    ' fields by name.
                    _connString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & filename & ";Extended Properties=Excel 8.0;"

                    'Intailisation 
                    _connection = New OleDbConnection(_connString)
                    da = New OleDbDataAdapter
                    _command = New OleDbCommand
                    ' A new DataSet per import keeps an earlier sheet from staying as table 0.
                    ds_Product = New DataSet
                    _command.Connection = _connection
                    _command.CommandText = "SELECT * FROM [Sheet1$]"
                    da.SelectCommand = _command

                    Try
                        ' Fill opens and closes the connection itself because the connection is
                        ' closed when Fill is called.
                        da.Fill(ds_Product, "sheet1")
                        bl_IsHeaderValid = wf_DataValidation()
                        If bl_IsHeaderValid = True Then
                            grdProduct.DataSource = ds_Product
                            grdProduct.DataMember = "sheet1"
                            wp_AddTableStyles()
                            ' After a good load, Import stays locked until New is pressed or the
                            ' upload finishes.
                            btnImport.Enabled = False
                            btnSave.Enabled = True
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, "btnImport_Click")
                    Finally
                        ofd = Nothing
                        _connString = Nothing
                        filename = Nothing
                    End Try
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
    ''' <summary>
    ''' Save writes nothing itself. It records the total, shows the progress label and starts the
    ''' timer, whose Tick handler inserts the rows in batches.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            'The timer uploads the rows in batches
            Wl_totalCount = ds_Product.Tables(0).Rows.Count
            lbluploadingstatus.Visible = True
            lbluploadingstatus.Text = "Uploading please wait :0/" & Wl_totalCount
            Tmruploadprod.Enabled = True
            btnSave.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_CheckRightsOnLoad()
            Me.grdProduct.DataSource = Nothing
            txtSelectFileName.Text = ""
            ds_Product = Nothing
            btnImport.Enabled = True
            btnSave.Enabled = False
            wp_GiveHeaderNameToGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Each tick inserts at most 5 rows inside one transaction and then re-arms the timer while
    ''' rows remain. The form therefore stays responsive between batches. For example, 12 rows go up
    ''' in three ticks of 5, 5 and 2, showing 5/12 and 10/12 and then the success text.
    ''' </summary>
    Private Sub Tmruploadprod_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tmruploadprod.Tick
        Dim dr As DataRow
        Dim Str_ProdName As String
        Dim Str_ProdCode As String
        Dim Str_ProdDescription As String
        Dim Dbl_ProdPrice As Double
        Dim myTrans As New clsDataStore.Access.Transaction
        Dim Cnt As Integer = 0
        Dim IntRetval As Integer

        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' The timer is stopped first so the next tick cannot start while this batch is
            ' running. If this tick fails, the upload simply stops here.
            Tmruploadprod.Enabled = False

            If ds_Product.Tables.Count > 0 Then
                If ds_Product.Tables(0).Rows.Count > 0 Then
                    myTrans.BeginTransaction()
                    For Each dr In ds_Product.Tables(0).Rows
                        If IsDBNull(dr("ProductName")) Then
                            Str_ProdName = ""
                        Else
                            Str_ProdName = dr("ProductName")
                            Str_ProdName = ReplaceSpecialChr(Str_ProdName)

                            ' Text is passed through ReplaceSpecialChr and then cut with Mid: 50
                            ' characters for the name and code, 100 for the description.
                            Str_ProdName = Mid(Str_ProdName, 1, 50)
                        End If
                        If IsDBNull(dr("ProductCode")) Then
                            Str_ProdCode = ""
                        Else
                            Str_ProdCode = dr("ProductCode")
                            Str_ProdCode = ReplaceSpecialChr(Str_ProdCode)

                            Str_ProdCode = Mid(Str_ProdCode, 1, 50)
                        End If
                        If IsDBNull(dr("ProductDescription")) Then
                            Str_ProdDescription = ""
                        Else
                            Str_ProdDescription = dr("ProductDescription")
                            Str_ProdDescription = ReplaceSpecialChr(Str_ProdDescription)

                            Str_ProdDescription = Mid(Str_ProdDescription, 1, 100)
                        End If
                        If IsDBNull(dr("ProductPrice")) Then
                            Dbl_ProdPrice = 0
                        Else
                            Dbl_ProdPrice = dr("ProductPrice")
                        End If

                        ' Each insert builds its SQL text by joining the values: text values go
                        ' inside single quotes, the price is appended as a number, and
                        ' prodIsActive comes from ClsValueParser.BooleanValue(True).
                        IntRetval = myTrans.InsertStatement("INSERT INTO Product (prodname,prodcode,proddescription,prodprice,prodIsActive) VALUES ('" & Str_ProdName & "','" & Str_ProdCode & "','" & Str_ProdDescription & "'," & Dbl_ProdPrice & "," & ClsValueParser.BooleanValue(True) & ")")

                        ' Rows filled by the adapter start out Unchanged, so Delete only marks
                        ' them as Deleted and leaves them in the collection. The For Each keeps
                        ' running, and index Cnt stays aligned with the current row dr.
                        ds_Product.Tables(0).Rows(Cnt).Delete()               'to delete rows after each insert
                        Cnt = Cnt + 1
                        If Cnt = 5 Then
                            Exit For
                        End If
                    Next

                    ' AcceptChanges removes the rows marked Deleted. The next tick's For Each
                    ' therefore starts at the first row not yet uploaded.
                    ds_Product.AcceptChanges()
                    myTrans.CommitTransaction()

                    Dim RowsLeft As Long
                    Dim RownsUploaded As Long
                    RowsLeft = ds_Product.Tables(0).Rows.Count
                    ' Rows uploaded equals total minus rows left. With 12 rows and 7 left, this
                    ' gives 5.
                    RownsUploaded = Val(Wl_totalCount) - Val(RowsLeft)
                    If RowsLeft = 0 Then
                        'All is Done 
                        lbluploadingstatus.Text = "Upload Sucessfully"
                    Else
                        lbluploadingstatus.Text = "Uploading please wait :" & RownsUploaded & "/" & Wl_totalCount
                    End If


                    ' The timer is re-armed only while rows remain. Otherwise the form goes back
                    ' to its empty state with Import enabled.
                    If ds_Product.Tables(0).Rows.Count > 0 Then
                        Tmruploadprod.Enabled = True
                    Else
                        MsgBox("The Import Is Complete.", MsgBoxStyle.Information, "EQMS")
                        Me.grdProduct.DataSource = Nothing
                        btnSave.Enabled = False
                        btnImport.Enabled = True
                        lbluploadingstatus.Visible = False
                        txtSelectFileName.Text = ""
                        wp_GiveHeaderNameToGrid()
                    End If
                End If
            End If
        Catch ex As Exception
            ' Only the current batch is rolled back. Earlier batches were already committed, and
            ' the timer stays off.
            myTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        Finally
            dr = Nothing
            IntRetval = 0
        End Try
    End Sub

    ''' <summary>
    ''' Copies the template "Product Format.xls" into C:\Temp\EQMS and opens it. When lg_Edition is
    ''' 4, the template comes from sl_ApplicationPath; otherwise it comes from the folder returned
    ''' by wf_ReadINI.
    ''' </summary>
    Private Sub btnuploadsample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnuploadsample.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim Str_sampupfilepath As String
            Dim Excel_PathBackUp As String

            Str_sampupfilepath = "C:\Temp\EQMS"

            'First Time when He Opens The Application the Folder temp will not be there so Only first Time
            If Not Directory.Exists(Str_sampupfilepath) Then
                Directory.CreateDirectory(Str_sampupfilepath)
            End If

            Excel_PathBackUp = Str_sampupfilepath & "\" & "Product Format.xls"
            If lg_Edition = 4 Then
                ' File.Copy without the overwrite flag throws if the target exists, so any earlier
                ' copy is deleted first.
                If File.Exists(Excel_PathBackUp) Then
                    File.Delete(Str_sampupfilepath & "\" & "Product Format.xls")
                    File.Copy(sl_ApplicationPath & "\Excel Upload Formats\Product Format.xls", Str_sampupfilepath & "\" & "Product Format.xls")
                Else
                    File.Copy(sl_ApplicationPath & "\Excel Upload Formats\Product Format.xls", Str_sampupfilepath & "\" & "Product Format.xls")
                End If
            Else
                If File.Exists(Excel_PathBackUp) Then
                    File.Delete(Str_sampupfilepath & "\" & "Product Format.xls")
                    File.Copy(wf_ReadINI() & "\Excel Upload Formats\Product Format.xls", Str_sampupfilepath & "\" & "Product Format.xls")
                Else
                    File.Copy(wf_ReadINI() & "\Excel Upload Formats\Product Format.xls", Str_sampupfilepath & "\" & "Product Format.xls")
                End If
            End If
            'Open The Datasheet Only 
            wp_OpenExcelDoc(Excel_PathBackUp)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
        ' This sits outside the Try, and the Catch does not rethrow, so the cursor is reset after
        ' errors as well.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens the file with the program the shell has registered for its type, in a maximized
    ''' window.
    ''' </summary>
    Private Sub wp_OpenExcelDoc(ByVal File As String)
        Try
            Dim NewProcess As New Process
            Dim StartInfo As New ProcessStartInfo
            StartInfo.FileName = File
            StartInfo.UseShellExecute = True
            StartInfo.WindowStyle = ProcessWindowStyle.Maximized
            NewProcess.StartInfo = StartInfo
            ' The shared Process.Start launches the program, and the Process object it returns is
            ' not kept.
            Process.Start(StartInfo)
            NewProcess.Dispose()
            StartInfo = Nothing

            GC.Collect()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as the sample button, except that the template always comes from
    ''' sl_ApplicationPath.
    ''' </summary>
    Private Sub btnuploadformat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnuploadformat.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim Str_sampupfilepath As String
            Dim Excel_PathBackUp As String

            ' As the platform writes it (modUtility.wf_LocalPath): the folder, Exists and Delete
            ' calls below do not turn the backslashes themselves.
            Str_sampupfilepath = wf_LocalPath("C:\Temp\EQMS")

            'First Time when He Opens The Application the Folder temp will not be there so Only first Time
            If Not Directory.Exists(Str_sampupfilepath) Then
                Directory.CreateDirectory(Str_sampupfilepath)
            End If

            Excel_PathBackUp = wf_LocalPath(Str_sampupfilepath & "\" & "Product Format.xls")
            ' As with the sample button, the old copy must go first because File.Copy does not
            ' overwrite an existing file.
            If File.Exists(Excel_PathBackUp) Then
                File.Delete(Excel_PathBackUp)
                File.Copy(sl_ApplicationPath & "\Excel Upload Formats\Product Format.xls", Str_sampupfilepath & "\" & "Product Format.xls")
            Else
                File.Copy(sl_ApplicationPath & "\Excel Upload Formats\Product Format.xls", Str_sampupfilepath & "\" & "Product Format.xls")
            End If
            'Open The Datasheet Only 
            wp_OpenExcelDoc(Excel_PathBackUp)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
