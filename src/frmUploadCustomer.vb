Imports System.Data.OleDb

Public Class frmUploadCustomer
    ''' <summary>
    ''' Connection, adapter and command are rebuilt in btnImport_Click for each workbook that passes
    ''' header validation, and are only set to Nothing when the form closes.
    ''' </summary>
    Dim _connection As OleDbConnection
    Dim da As OleDbDataAdapter
    Dim _command As OleDbCommand
    ''' <summary>
    ''' Holds the imported worksheet rows, which the upload timer reads as a queue: its first table
    ''' shrinks as each batch is inserted, deleted and accepted, and the upload ends when it is
    ''' empty.
    ''' </summary>
    Dim ds_Customer As New DataSet
    ''' <summary>
    ''' Rights flags filled by modLogin.wf_CheckModuleRights and read only by wp_CheckRightsOnLoad
    ''' to enable or disable controls.
    ''' </summary>
    Dim bw_Add As Boolean
    Dim bw_Modify As Boolean
    Dim bw_Delete As Boolean
    ''' <summary>
    ''' Row count captured when Save is pressed; each timer tick shows progress as this total minus
    ''' the rows still left, e.g. 12 rows with 7 left shows 5/12.
    ''' </summary>
    Dim Wl_totalCount As Long

    ''' <summary>
    ''' Applies the user's rights to toolstrip items 0 to 2 and the Import button; it runs on load
    ''' and again from New.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' When the profile ID is -1 no rights are read and every control keeps its current
            ' enabled state.
            If ObjectForm.gl_ProfileID <> -1 Then
                'Check the rights
                modLogin.wf_CheckModuleRights(19, bw_Add, bw_Modify, bw_Delete)
                ' Add the rights to button
                If bw_Add = False Then
                    TlStrip.Items.Item(0).Enabled = False
                    TlStrip.Items.Item(1).Enabled = False
                    btnImport.Enabled = False
                ElseIf bw_Add = True Then
                    TlStrip.Items.Item(0).Enabled = True
                    TlStrip.Items.Item(1).Enabled = True
                    btnImport.Enabled = True
                End If
                'Modify
                If bw_Modify = False And bw_Add = False Then
                    TlStrip.Items.Item(1).Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then
                    TlStrip.Items.Item(1).Enabled = True
                End If
                'Delete
                If bw_Delete = False Then
                    TlStrip.Items.Item(2).Enabled = False
                ElseIf bw_Delete = True Then
                    TlStrip.Items.Item(2).Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the workbook in Excel through COM and checks that a sheet named Sheet1 exists and that
    ''' cells A1 to F1 hold the six expected header names in order; the first mismatch shows the
    ''' text that was found and stops.
    ''' </summary>
    Private Function wf_HeaderValidation(ByVal FileName As String) As Boolean
        Dim xlwrkBook As Microsoft.Office.Interop.Excel.Workbook
        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        Dim xlwrkSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim file As String
        Dim valid As Boolean
        Try
            Dim x As Object
            file = FileName
            xlApp = New Microsoft.Office.Interop.Excel.Application
            xlwrkBook = xlApp.Workbooks.Open(file)
            Try
                ' A workbook without a sheet named Sheet1 throws here; the message is shown and
                ' the jump skips Return, so the function yields False.
                xlwrkSheet = xlwrkBook.Worksheets("Sheet1")
            Catch ex As Exception
                MsgBox("Please Check The Excel Sheet Name", MsgBoxStyle.Critical, "EQMS")
                GoTo NEXTITERATION
            End Try

            ' An empty header cell reads as Nothing, compares unequal, and the message then shows
            ' a blank between the quotes.
            x = xlwrkSheet.Cells(1, 1).Value
            If x = "CustomerName" Then
                valid = True
            Else
                valid = False
                MsgBox("Please correct the Header Name From  " & x & "  To CustomerName", MsgBoxStyle.Critical, "EQMS")
                GoTo NEXTITERATION
            End If

            x = xlwrkSheet.Cells(1, 2).Value
            If x = "CustomerAddress" Then
                valid = True
            Else
                valid = False
                MsgBox("Please correct the Header Name From  " & x & "  To CustomerAddress", MsgBoxStyle.Critical, "EQMS")
                GoTo NEXTITERATION
            End If

            x = xlwrkSheet.Cells(1, 3).Value
            If x = "CustomerTelNo" Then
                valid = True
            Else
                valid = False
                MsgBox("Please correct the Header Name From  " & x & "  To CustomerTelNo", MsgBoxStyle.Critical, "EQMS")
                GoTo NEXTITERATION
            End If


            x = xlwrkSheet.Cells(1, 4).Value
            If x = "CustomerMobileNo" Then
                valid = True
            Else
                valid = False
                MsgBox("Please correct the Header Name From  " & x & "  To CustomerMobileNo", MsgBoxStyle.Critical, "EQMS")
                GoTo NEXTITERATION
            End If

            x = xlwrkSheet.Cells(1, 5).Value
            If x = "CustomerEmail" Then
                valid = True
            Else
                valid = False
                MsgBox("Please correct the Header Name From  " & x & "  To CustomerEmail", MsgBoxStyle.Critical, "EQMS")
                GoTo NEXTITERATION
            End If

            x = xlwrkSheet.Cells(1, 6).Value
            If x = "CustomerWebsite" Then
                valid = True
            Else
                valid = False
                MsgBox("Please correct the Header Name From  " & x & "  To CustomerWebsite", MsgBoxStyle.Critical, "EQMS")
                GoTo NEXTITERATION
            End If

            ' Reached only when all six headers matched; the value is fixed here before Finally
            ' runs, so resetting valid there does not change the result.
            Return valid
' Every failed check jumps here, and leaving the Try without a Return makes the function return
' its default, False.
NEXTITERATION:

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            xlwrkSheet = Nothing
            If xlwrkBook IsNot Nothing Then xlwrkBook.Close()
            xlwrkBook = Nothing
            If xlApp IsNot Nothing Then xlApp.Quit()
            xlApp = Nothing
            FileName = Nothing
            valid = False
        End Try
    End Function

    ''' <summary>
    ''' Sets captions, widths and read-only state by column position, so the bound source must have
    ''' at least six columns in the order name, address, tel, mobile, email, website; the empty
    ''' Customer query and the validated sheet both do, and fewer columns end in the caught
    ''' exception.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Dim _grdCustomer As DataGridView
        Try
            _grdCustomer = grdCustomer

            With _grdCustomer
                .Columns.Item(0).HeaderText = "Name"
                .Columns.Item(0).ReadOnly = True
                .Columns.Item(0).Resizable = DataGridViewTriState.True
                .Columns.Item(0).Width = 200
                .Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(1).HeaderText = "Address"
                .Columns.Item(1).ReadOnly = True
                .Columns.Item(1).Resizable = DataGridViewTriState.True
                .Columns.Item(1).Width = 255
                .Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                .Columns.Item(2).HeaderText = "Tel No."
                .Columns.Item(2).ReadOnly = True
                .Columns.Item(2).Resizable = DataGridViewTriState.True
                .Columns.Item(2).Width = 120
                .Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(3).HeaderText = "Mobile No."
                .Columns.Item(3).ReadOnly = True
                .Columns.Item(3).Resizable = DataGridViewTriState.True
                .Columns.Item(3).Width = 170
                .Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(4).HeaderText = "Email ID"
                .Columns.Item(4).ReadOnly = True
                .Columns.Item(4).Resizable = DataGridViewTriState.True
                .Columns.Item(4).Width = 100
                .Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(5).HeaderText = "Web Site"
                .Columns.Item(5).ReadOnly = True
                .Columns.Item(5).Resizable = DataGridViewTriState.True
                .Columns.Item(5).Width = 100
                .Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With
            _grdCustomer = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The condition 1 &lt;&gt; 1 matches no row, so only the Customer column schema comes back and
    ''' the grid shows headed but empty columns; this runs on load, from New, and after an upload
    ''' finishes.
    ''' </summary>
    Private Sub wp_GiveHeaderNameToGrid()
        Try
            Dim stQuery As String
            stQuery = String.Empty
            stQuery = "SELECT cusName,cusAddress,cusTelNo,cusMobileNo,cusEmail,cusWebsite " &
            " FROM Customer" &
            " WHERE 1 <> 1"
            grdCustomer.DataSource = clsDataStore.Access.FillStatement(stQuery)
            wp_AddTableStyles()
            stQuery = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_SetBackColor()
        Try
            BackColor = BasCommon.gc_BackColor
            TlStrip.BackColor = BasCommon.gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Rights are applied before the empty grid is built; Save stays disabled until an import
    ''' succeeds, and the cursor is restored in Finally even on error.
    ''' </summary>
    Private Sub frmUploadCustomer_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            Me.Cursor = Cursors.WaitCursor
            wp_CheckRightsOnLoad()
            wp_GiveHeaderNameToGrid()
            lblWarning.Text = "Warning!!! Upload supports predefined format as prescribed by Galbetia. For more details visit www.galbetia.example OR contact support@galbetia.example."
            txtSelectFileName.Text = ""
            btnImport.Focus()
            btnSave.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub frmUploadCustomer_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears the reference to this form held in ObjectForm as the form closes.
            ObjectForm.ObjFrmUploadCustomer = Nothing
            _connection = Nothing
            da = Nothing
            _command = Nothing
            ds_Customer = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


    ''' <summary>
    ''' Lets the user pick an .xls file, validates its headers through Excel, then reads Sheet1
    ''' through Jet OLE DB into ds_Customer and binds the grid; only a successful fill turns Import
    ''' off and Save on.
    ''' </summary>
    Private Sub btnImport_Click(sender As System.Object, e As System.EventArgs) Handles btnImport.Click
        Dim _openFD As New OpenFileDialog
        Try
            _openFD.Filter = "Excel Document (*.xls)|*.xls"
            Dim fs As String
            ' Cancelling the dialog leaves FileName empty, so the textbox is cleared and the check
            ' below skips the import.
            _openFD.ShowDialog()
            fs = _openFD.FileName.ToString
            txtSelectFileName.Text = fs
            Dim con As String
            If fs <> "" Then
                If wf_HeaderValidation(fs) = True Then
                    ' Jet 4.0 with Excel 8.0 reads the .xls format and by default treats the first
                    ' row as column names, which is why the timer can index cells by the header
                    ' texts that were just checked.
                    con = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + fs + ";Extended Properties=Excel 8.0;"

                    _connection = New OleDb.OleDbConnection(con)
                    da = New OleDbDataAdapter
                    _command = New OleDbCommand
                    ds_Customer = New DataSet
                    _command.Connection = _connection
                    ' Sheet1$ addresses the whole worksheet named Sheet1, the same sheet
                    ' wf_HeaderValidation checked.
                    _command.CommandText = "SELECT * FROM [Sheet1$]"
                    da.SelectCommand = _command
                    Try
                        ' The connection is closed on entry, so Fill opens it for the read and
                        ' closes it again afterwards.
                        da.Fill(ds_Customer, "sheet1")
                        ' The grid shows the same table the timer later deletes from, so uploaded
                        ' rows disappear from view batch by batch.
                        grdCustomer.DataSource = ds_Customer
                        grdCustomer.DataMember = "sheet1"
                        wp_AddTableStyles()
                        btnImport.Enabled = False
                        btnSave.Enabled = True
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

                    Finally
                        _openFD = Nothing
                        con = Nothing
                        fs = Nothing
                    End Try


                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Only starts the upload: it records the total, shows 0 of that total and enables the timer,
    ''' and each tick then inserts the rows in batches.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try
            Wl_totalCount = ds_Customer.Tables(0).Rows.Count
            lbluploadingstatus.Visible = True
            lbluploadingstatus.Text = "Uploading please wait :0/" & CStr(Wl_totalCount)
            tmruploadcus.Enabled = True
            ' Disabling Save keeps a second click from restarting the count while the timer is
            ' still working through the same rows.
            btnSave.Enabled = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to its pre-import state; the next import creates a new ds_Customer, and the
    ''' header-only grid is rebound last.
    ''' </summary>
    Private Sub btnNew_Click(sender As System.Object, e As System.EventArgs) Handles btnNew.Click
        Try
            wp_CheckRightsOnLoad()
            txtSelectFileName.Text = ""
            grdCustomer.DataSource = Nothing
            ds_Customer = Nothing
            btnImport.Enabled = True
            btnSave.Enabled = False
            btnImport.Focus()
            wp_GiveHeaderNameToGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


    ''' <summary>
    ''' Inserts at most five rows per tick inside one transaction, removes them from the dataset and
    ''' updates the progress label; e.g. 12 rows take three ticks of 5, 5 and 2, showing 5/12, 10/12
    ''' and then the success text.
    ''' </summary>
    Private Sub tmruploadcus_Tick(sender As System.Object, e As System.EventArgs) Handles tmruploadcus.Tick
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim lp_remainingCount As Long
        Dim lp_uploadedCount As Long
        Dim Li_Result As Integer
        Dim Li_Ins As Integer
        Dim cusName As String
        Dim cusAddress As String
        Dim cusTelNo As String
        Dim cusMobileNo As String
        Dim cusEmail As String
        Dim cusWebsite As String
        Dim lp_Trans As New clsDataStore.Access.Transaction
        Li_Ins = 0
        Try
            ' The timer is stopped before any work, so ticks cannot overlap, and a failed batch
            ' leaves it off with the remaining rows still in the grid.
            tmruploadcus.Enabled = False


            If ds_Customer.Tables.Count > 0 Then
                If ds_Customer.Tables(0).Rows.Count > 0 Then
                    'Begin Transaction
                    lp_Trans.BeginTransaction()

                    ' Rows loaded by Fill start as Unchanged, so Delete only marks them Deleted
                    ' and keeps them in the collection; that keeps Rows(Li_Ins) on the same row as
                    ' dr until AcceptChanges.
                    For Each dr In ds_Customer.Tables(0).Rows
                        ' Each cell becomes an empty string when null; otherwise its text goes
                        ' through ReplaceSpecialChr and Mid truncation: name 100, address, tel,
                        ' mobile and email 255, website 50 characters, e.g. a 120-character name
                        ' keeps its first 100.
                        If IsDBNull(dr.Item("CustomerName")) Then
                            cusName = ""
                        Else
                            cusName = CStr(dr.Item("CustomerName"))
                            cusName = BasCommon.ReplaceSpecialChr(cusName)
                            cusName = Mid(cusName, 1, 100)
                        End If
                        If IsDBNull(dr.Item("CustomerAddress")) Then
                            cusAddress = ""
                        Else
                            cusAddress = CStr(dr.Item("CustomerAddress"))
                            cusAddress = BasCommon.ReplaceSpecialChr(cusAddress)
                            cusAddress = Mid(cusAddress, 1, 255)

                        End If
                        If IsDBNull(dr.Item("CustomerTelNo")) Then
                            cusTelNo = ""
                        Else
                            cusTelNo = CStr(dr.Item("CustomerTelNo"))
                            cusTelNo = BasCommon.ReplaceSpecialChr(cusTelNo)
                            cusTelNo = Mid(cusTelNo, 1, 255)
                        End If
                        If IsDBNull(dr.Item("CustomerMobileNo")) Then
                            cusMobileNo = ""
                        Else
                            cusMobileNo = CStr(dr.Item("CustomerMobileNo"))
                            cusMobileNo = BasCommon.ReplaceSpecialChr(cusMobileNo)
                            cusMobileNo = Mid(cusMobileNo, 1, 255)
                        End If
                        If IsDBNull(dr.Item("CustomerEmail")) Then
                            cusEmail = ""
                        Else
                            cusEmail = CStr(dr.Item("CustomerEmail"))
                            cusEmail = BasCommon.ReplaceSpecialChr(cusEmail)
                            cusEmail = Mid(cusEmail, 1, 255)
                        End If
                        If IsDBNull(dr.Item("CustomerWebsite")) Then
                            cusWebsite = ""
                        Else
                            cusWebsite = CStr(dr.Item("CustomerWebsite"))
                            cusWebsite = BasCommon.ReplaceSpecialChr(cusWebsite)
                            cusWebsite = Mid(cusWebsite, 1, 50)
                        End If
                        ' The cleaned values are placed in the statement text between quotes, with
                        ' type and region IDs written as 0 and the active flag taken from
                        ' ClsValueParser.BooleanValue(True); a missing column name above throws
                        ' and rolls back the whole batch.
                        Li_Result = lp_Trans.InsertStatement("INSERT INTO Customer (cusname,cusaddress,custelno,cusmobileno,cusemail,cuswebsite,custype_usrcid, " &
                                                          " cusRegion_usrcID,cusIsActive) VALUES('" & cusName & "','" & cusAddress & "','" & cusTelNo & "','" &
                                                          cusMobileNo & "','" & cusEmail & "','" & cusWebsite & "'," & 0 & "," & 0 & "," &
                                                          ClsValueParser.BooleanValue(True) & ")")
                        ds_Customer.Tables(0).Rows(Li_Ins).Delete()
                        Li_Ins = Li_Ins + 1
                        ' Caps each batch, and so each transaction, at five rows.
                        If Li_Ins = 5 Then Exit For
                    Next dr
                    ' Removes the rows marked Deleted, so the next tick starts again at index 0
                    ' with only the rows still to insert.
                    ds_Customer.AcceptChanges()

                    'End  Transaction
                    lp_Trans.CommitTransaction()
                    ' After AcceptChanges this count is exactly the rows still waiting.
                    lp_remainingCount = ds_Customer.Tables(0).Rows.Count
                    ' Val converts both Longs through Double before subtracting, e.g. total 12 and
                    ' remaining 7 give 5 uploaded.
                    lp_uploadedCount = CLng(Val(Wl_totalCount) - Val(lp_remainingCount))
                    If lp_remainingCount = 0 Then
                        lbluploadingstatus.Text = "Upload Sucessfully"
                    Else
                        lbluploadingstatus.Text = "Uploading please wait :" & CStr(lp_uploadedCount) & "/" & CStr(Wl_totalCount)
                    End If

                    ' An empty table ends the upload: the controls are reset and the header-only
                    ' grid is rebound so another file can be imported.
                    If ds_Customer.Tables(0).Rows.Count > 0 Then
                        tmruploadcus.Enabled = True
                    Else
                        MsgBox("The Import Is Complete.", MsgBoxStyle.Information, "EQMS")
                        grdCustomer.DataSource = Nothing
                        btnSave.Enabled = False
                        btnImport.Enabled = True
                        lbluploadingstatus.Visible = False
                        txtSelectFileName.Text = ""
                        wp_GiveHeaderNameToGrid()
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any failure in the batch rolls back its inserts; the timer is already off, so the
            ' upload stops there.
            lp_Trans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        Finally
            dt = Nothing
            dr = Nothing
            Li_Result = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Copies the customer template into C:\Temp\EQMS, replacing any earlier copy, and opens it;
    ''' the source folder is sl_ApplicationPath when lg_Edition is 4 and the path from
    ''' modConnection.wf_ReadINI otherwise.
    ''' </summary>
    Private Sub btnuploadsample_Click(sender As System.Object, e As System.EventArgs) Handles btnuploadsample.Click
        Me.Cursor = Cursors.WaitCursor
        Dim Lstr_Destipath As String
        Dim Lstr_DestinationFilePath As String
        Try
            Lstr_Destipath = "C:\Temp\EQMS"

            ' CreateDirectory also creates any missing parent folders.
            If (System.IO.Directory.Exists(Lstr_Destipath)) = False Then
                System.IO.Directory.CreateDirectory(Lstr_Destipath)
            End If

            Lstr_DestinationFilePath = Lstr_Destipath + "\Cusotmer Format.xls"

            If modLogin.lg_Edition = 4 Then
                ' File.Copy without the overwrite flag throws when the target exists, so an older
                ' copy is deleted first.
                If System.IO.File.Exists(Lstr_DestinationFilePath) Then
                    System.IO.File.Delete(Lstr_Destipath + "\Cusotmer Format.xls")
                    System.IO.File.Copy(modConnection.sl_ApplicationPath + "\Excel Upload Formats\Cusotmer Format.xls", Lstr_Destipath + "\Cusotmer Format.xls")
                Else
                    System.IO.File.Copy(modConnection.sl_ApplicationPath + "\Excel Upload Formats\Cusotmer Format.xls", Lstr_Destipath + "\Cusotmer Format.xls")
                End If

            Else
                If System.IO.File.Exists(Lstr_DestinationFilePath) Then
                    System.IO.File.Delete(Lstr_Destipath + "\Cusotmer Format.xls")
                    System.IO.File.Copy(modConnection.wf_ReadINI() + "\Excel Upload Formats\Cusotmer Format.xls", Lstr_Destipath + "\Cusotmer Format.xls")
                Else
                    System.IO.File.Copy(modConnection.wf_ReadINI() + "\Excel Upload Formats\Cusotmer Format.xls", Lstr_Destipath + "\Cusotmer Format.xls")
                End If
            End If

            wp_OpenExcelDoc(Lstr_DestinationFilePath)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        ' Placed outside the Try so the cursor is restored after a caught error as well.
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Opens the file through the shell, so the program registered for its extension handles it in
    ''' a maximized window; a failure such as no associated program is shown as a message.
    ''' </summary>
    Private Sub wp_OpenExcelDoc(ByVal File As String)
        Try
            Dim insWord = New Process()
            Dim si As ProcessStartInfo = New ProcessStartInfo()
            si.FileName = File
            si.UseShellExecute = True
            si.WindowStyle = ProcessWindowStyle.Maximized
            insWord.StartInfo = si
            Process.Start(si)
            insWord.Dispose()
            si = Nothing
            GC.Collect()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Same copy-and-open steps as the sample button, but the template always comes from
    ''' sl_ApplicationPath, and the folder and file paths pass through wf_LocalPath.
    ''' </summary>
    Private Sub btnuploadformat_Click(sender As System.Object, e As System.EventArgs) Handles btnuploadformat.Click
        Me.Cursor = Cursors.WaitCursor
        Dim Lstr_Destipath As String
        Dim Lstr_DestinationFilePath As String
        Try
            ' As the platform writes it (modUtility.wf_LocalPath): the folder, Exists and Delete
            ' calls below do not turn the backslashes themselves.
            Lstr_Destipath = wf_LocalPath("C:\Temp\EQMS")

            If (System.IO.Directory.Exists(Lstr_Destipath)) = False Then
                System.IO.Directory.CreateDirectory(Lstr_Destipath)
            End If

            Lstr_DestinationFilePath = wf_LocalPath(Lstr_Destipath + "\Cusotmer Format.xls")

            If System.IO.File.Exists(Lstr_DestinationFilePath) Then
                System.IO.File.Delete(Lstr_DestinationFilePath)
                ' The copy target is built from the folder plus the file name rather than from
                ' Lstr_DestinationFilePath, which the Exists and Delete calls above use.
                System.IO.File.Copy(modConnection.sl_ApplicationPath + "\Excel Upload Formats\Cusotmer Format.xls", Lstr_Destipath + "\Cusotmer Format.xls")
            Else
                System.IO.File.Copy(modConnection.sl_ApplicationPath + "\Excel Upload Formats\Cusotmer Format.xls", Lstr_Destipath + "\Cusotmer Format.xls")
            End If

            ' Opens the wf_LocalPath form of the copied file's path.
            wp_OpenExcelDoc(Lstr_DestinationFilePath)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
