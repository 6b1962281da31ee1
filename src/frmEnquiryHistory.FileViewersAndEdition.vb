' Prepares and drives the enquiry history form's grids, attachment and FTP file viewers, colours,
' edition-based layout and quotation report. wp_GiveHeaderName binds the grids to column-only
' tables, except the follow-up grid, which gets the current enquiry's rows; wp_AddTblStyleFollowup
' and chkShowNextDetail_CheckedChanged then hide or show that grid's last four columns. The DMS
' and FTP viewers share a local copy folder, C:\Temp\EQMS_DMS\<enquiry ID>, and open an existing
' copy before fetching a new one. wl_enqID must be set before the grid setup or any file viewer
' runs, because each of them builds its query or path from it.
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmEnquiryHistory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each "WHERE 1 &lt;&gt; 1" query returns no rows, so the shared tables get only the aliased
    ''' column names as grid headers. Every step runs inside one Try, so a failing query leaves all
    ''' later grids unbound.
    ''' </summary>
    Private Sub wp_GiveHeaderName()
        Try
            Dim ls_SQL As String

            ls_SQL = "SELECT eaFileName as [File Name],eaDate as [Date],eaRemarks as [Remarks] FROM EnquiryAttachment WHERE 1 <> 1"
            Call clsDataStore.Access.FillStatement(ls_SQL, dt_FollowUpAttachment)
            grdAttachment.DataSource = dt_FollowUpAttachment


            ls_SQL = "SELECT elDate As [File Date],elFilePath as [File Path],elFileName as [File Name],elRemarks as [Remarks] FROM EnquiryLink WHERE 1 <> 1"
            Call clsDataStore.Access.FillStatement(ls_SQL, dt_FollowupLink)
            grdFollowupLink.DataSource = dt_FollowupLink


            ls_SQL = "SELECT Product.prodName AS [Product Name], EnquiryProduct.epQuantity AS [Quantity]," & _
               "  EnquiryProduct.epRate AS [Rate], EnquiryProduct.epAmount AS [Amount] " & _
               "FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID " & _
               "WHERE 1 <> 1"

            ' The product table is bound before wp_AddTableStylesToProduct runs, so the grid's
            ' columns exist when that method is called.
            Call clsDataStore.Access.FillStatement(ls_SQL, dt_ProductDetail)
            grdProductDetails.DataSource = dt_ProductDetail
            Call wp_AddTableStylesToProduct()

            ls_SQL = "SELECT Product.prodName AS [Product Name], OrderProduct.opQuantity AS [Quantity]," & _
               "  OrderProduct.opRate AS [Rate], OrderProduct.opAmount AS [Amount] " & _
               "FROM Product INNER JOIN OrderProduct ON Product.prodID = OrderProduct.prodID " & _
               "WHERE 1 <> 1"

            Call clsDataStore.Access.FillStatement(ls_SQL, dt_OrderProductDetail)
            grdOrderProduct.DataSource = dt_OrderProductDetail

            ' Unlike the other queries, this one is filtered by wl_enqID and returns real rows.
            ' Its select-list order fixes the column indexes used elsewhere: 0 Date, 1 Time, 2
            ' Type, 3 Remarks, 4 Next Date, 5 Next Time, 6 Next Remarks, 7 Employee. The time
            ' expressions come from ClsFieldParser and are spliced in ahead of their aliases.
            ls_SQL = "SELECT Followup.fupDate AS [Date]," & ClsFieldParser.FormatTimeField("Followup.fupTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                    " AS [Time], usrChild.usrcName AS [Type], Followup.fupRemarks AS [Remarks], Followup.fupNextDate AS [Next Date]," & _
                    ClsFieldParser.FormatTimeField("Followup.fupNextTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                    " AS [Next Time], " & _
                    " Followup.fupNextRemarks AS [Next Remarks],Employee.empName AS [Employee]" & _
                    " FROM (Followup LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID)" & _
                    " LEFT JOIN Employee ON Followup.empID = Employee.empID WHERE enqID = " & wl_enqID

            ' The grid is bound to the table that FillStatement returns, not to a form-level
            ' table. wp_AddTblStyleFollowup must run after this binding because it sets columns by
            ' index.
            grdFollowUp.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            wp_AddTblStyleFollowup()

            'quotation
            ls_SQL = "SELECT QuotationHeader.qhID AS [Quotation No],QuotationHeader.qhDate AS [Date], QuotationHeader.qhNetAmount AS [Amount] " & _
                     "FROM QuotationHeader " & _
                     "WHERE 1 <> 1 "

            Call clsDataStore.Access.FillStatement(ls_SQL, odt_Quotation)
            grdQuotation.DataSource = odt_Quotation

            'ReAssign
            ls_SQL = "SELECT enqID AS [Enquiry No],erhDate AS [Date],E1.empName AS [From],E2.empName AS [To] " & _
                 "FROM (EnquiryReassignHistory LEFT JOIN Employee AS E1 ON EnquiryReassignHistory.empID_From = E1.empID) " & _
                 "LEFT JOIN Employee AS E2 ON EnquiryReassignHistory.empID_To = E2.empID WHERE 1 <> 1"

            Call clsDataStore.Access.FillStatement(ls_SQL, odt_ReAssign)
            grdReAssign.DataSource = odt_ReAssign

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_ViewLinkfile()
        Try
            Dim ls_FilePath As String
            ' An empty grid stops here with a message; otherwise the link's stored path is read
            ' from the current row's "File Path" cell.
            If grdFollowupLink.RowCount = 0 Then
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation, "EQMS")
                Exit Sub
            End If

            If grdFollowupLink.RowCount > 0 Then
                ls_FilePath = grdFollowupLink.CurrentRow.Cells("File Path").Value

                If System.IO.File.Exists(ls_FilePath) Then
                    ' Process.Start hands the path to the shell, which opens it with the
                    ' application associated with its file type.
                    System.Diagnostics.Process.Start(ls_FilePath)
                Else
                    MsgBox("Please Check the File Path. File is Moved or Deleted.", MsgBoxStyle.Critical, "EQMS")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_ViewAttachFile()
        Try
            If grdAttachment.RowCount = 0 Then
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation, "EQMS")
                Exit Sub
            End If
            ' When DMSEnable is False, nothing further happens after the row check.
            If DMSEnable = True Then
                Dim ls_DMSPath As String = DMSPath
                If Not System.IO.Directory.Exists(ls_DMSPath) Then
                    MsgBox("Please select DMS Path, contact your system administrator", MsgBoxStyle.Critical, "EQMS")
                    Exit Sub
                End If
                If grdAttachment.RowCount > 0 Then
                    ' Column 0 is the file name, the first column in the attachment schema. For
                    ' example, enquiry 12 and file a.pdf give the source
                    ' DMSPath\EQMS_DMS\Enquiry\12\a.pdf and the local copy
                    ' C:\Temp\EQMS_DMS\12\a.pdf.
                    Dim sFileNameAndPath As String = DMSPath & "\EQMS_DMS\Enquiry\" & wl_enqID & "\" & grdAttachment.CurrentRow.Cells(0).Value
                    ' C:\Temp\EQMS_DMS is the local copy folder shared by the DMS and FTP viewers,
                    ' with one subfolder per enquiry.
                    If Not System.IO.Directory.Exists("C:\Temp\EQMS_DMS\" & wl_enqID) Then
                        ' CreateDirectory also creates C:\Temp and C:\Temp\EQMS_DMS if they are
                        ' missing.
                        System.IO.Directory.CreateDirectory("C:\Temp\EQMS_DMS\" & wl_enqID)
                    End If
                    ' The local copy is looked up by enquiry and file name. When one exists, it is opened
                    ' as it is and is not copied again from the DMS folder.
                    If System.IO.File.Exists("C:\Temp\EQMS_DMS\" & wl_enqID & "\" & grdAttachment.CurrentRow.Cells(0).Value) Then
                        System.Diagnostics.Process.Start("C:\Temp\EQMS_DMS\" & wl_enqID & "\" & grdAttachment.CurrentRow.Cells(0).Value)
                    Else
                        ' File.Copy throws if the source is missing. The Catch below shows that
                        ' message, and nothing is opened.
                        System.IO.File.Copy(sFileNameAndPath, "C:\Temp\EQMS_DMS\" & wl_enqID & "\" & grdAttachment.CurrentRow.Cells(0).Value)
                        System.Diagnostics.Process.Start("C:\Temp\EQMS_DMS\" & wl_enqID & "\" & grdAttachment.CurrentRow.Cells(0).Value)
                    End If


                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the caller's full SQL text and binds the result to the enquiry grid. A query error is
    ''' shown as a message, and the grid keeps its previous data source.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)
        Try

            Dim dt_data As DataTable
            dt_data = clsDataStore.Access.FillStatement(ls_SQL)
            grdEnquiry.DataSource = dt_data

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
            ' Each of the search group's three appearance areas gets gc_BackColor as its first
            ' colour and white as its second colour.
            Me.ultraSearchGrpBox.HeaderCollapsedAppearance.BackColor = gc_BackColor
            Me.ultraSearchGrpBox.HeaderCollapsedAppearance.BackColor2 = Color.White
            Me.ultraSearchGrpBox.HeaderExpandedAppearance.BackColor = gc_BackColor
            Me.ultraSearchGrpBox.HeaderExpandedAppearance.BackColor2 = Color.White
            Me.ultraSearchGrpBox.ContentAreaAppearance.BackColor = gc_BackColor
            Me.ultraSearchGrpBox.ContentAreaAppearance.BackColor2 = Color.White
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub wp_ViewFTP_File()
        ' The wait cursor is reset on the early exit and after the Try. Errors rethrown by the
        ' download are caught here, so the cursor is restored even when the download fails.
        Me.Cursor = Cursors.WaitCursor
        Try
            If grdFTP.RowCount = 0 Then
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation)
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If

            If FTPEnable = True Then
                ' Column 0 of the FTP grid holds the file name. When FTPEnable is False, the click
                ' does nothing.
                Call wp_Download_File_From_FTP(grdFTP.CurrentRow.Cells(0).Value)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Download_File_From_FTP(ByVal ViewFileName As String)
        Dim b_FTPURL As String
        Dim b_FTPPassword As String
        Dim b_FTPUserID As String
        Dim b_Stream As IO.Stream = Nothing
        Dim b_File As IO.FileStream = Nothing
        Dim b_Reader As IO.StreamReader = Nothing
        Dim b_Done As Boolean = False

        Try
            b_FTPURL = FTPURL
            b_FTPUserID = FTPUserID
            b_FTPPassword = FTPPassword

            ' The literal "Not Defined" in any of the URL, user ID or password settings counts as
            ' unset and produces the settings message instead of a download.
            If b_FTPUserID <> "Not Defined" And b_FTPPassword <> "Not Defined" And b_FTPURL <> "Not Defined" Then
                If Not System.IO.Directory.Exists("C:\Temp\EQMS_DMS\" & wl_enqID) Then
                    System.IO.Directory.CreateDirectory("C:\Temp\EQMS_DMS\" & wl_enqID)
                End If
                ' As with DMS attachments, an existing copy in the enquiry's subfolder of
                ' C:\Temp\EQMS_DMS is opened without a new download.
                If System.IO.File.Exists("C:\Temp\EQMS_DMS\" & wl_enqID & "\" & ViewFileName) Then
                    System.Diagnostics.Process.Start("C:\Temp\EQMS_DMS\" & wl_enqID & "\" & ViewFileName)
                Else
                    ' The remote path mirrors the DMS layout. For example, enquiry 12 and file
                    ' a.pdf request FTPURL/EQMS_DMS/Enquiry/12/a.pdf with the stored credentials.
                    Dim request As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(b_FTPURL & "/EQMS_DMS/Enquiry/" & wl_enqID & "/" & ViewFileName), System.Net.FtpWebRequest)
                    request.Credentials = New Net.NetworkCredential(b_FTPUserID, b_FTPPassword)
                    Dim response As System.Net.FtpWebResponse = DirectCast(request.GetResponse, System.Net.FtpWebResponse)
                    b_Stream = response.GetResponseStream()
                    b_File = System.IO.File.Create("C:\Temp\EQMS_DMS\" & wl_enqID & "\" & ViewFileName)
                    ' A VB array declared with upper bound 1024 has 1025 bytes, and each read can
                    ' fill all of them.
                    Dim buffer(1024) As Byte
                    Dim read As Integer

                    Do While (True)
                        ' Read returns 0 only at the end of the response stream. Each pass writes
                        ' just the count actually read, so a short final chunk is not padded.
                        read = b_Stream.Read(buffer, 0, buffer.Length)
                        If read = 0 Then Exit Do
                        b_File.Write(buffer, 0, read)
                    Loop

                    b_File.Flush()
                    b_File.Close()
                    ' b_Done is set only after the file is fully written and closed. The Finally
                    ' block uses it to tell a complete download from a partial one.
                    b_Done = True
                    System.Diagnostics.Process.Start("C:\Temp\EQMS_DMS\" & wl_enqID & "\" & ViewFileName)
                End If
            Else
                MsgBox("Please verify the settings for" + vbNewLine + " - UserID" + vbNewLine + " - Password" + vbNewLine + " - Download Path", MsgBoxStyle.Information, "EQMS")
            End If

        Catch uriEx As UriFormatException
            ' These three exception types are rethrown unchanged to wp_ViewFTP_File, which shows
            ' their message. Other exceptions also pass up uncaught, after the Finally block runs.
            Throw uriEx
        Catch webEx As System.Net.WebException
            Throw webEx
        Catch ioEx As System.IO.IOException
            Throw ioEx
        Finally
            ' Closes the response stream on every exit path.
            If b_Reader Is Nothing = False Then b_Reader.Close() Else If b_Stream Is Nothing = False Then b_Stream.Close()
            If b_File Is Nothing = False Then b_File.Close()
            ' When the download stopped before b_Done was set, the partly written local file is
            ' deleted. Otherwise a later view would find it and open it as if it were complete.
            If b_File Is Nothing = False AndAlso Not b_Done Then System.IO.File.Delete(b_File.Name)
        End Try
    End Sub
    Private Sub wp_SetControlEdition()
        Try
            ' Tabs are hidden or shown by their position in VisibleTabs, and fields are moved to
            ' fixed coordinates that depend on which fields remain. Editions 1 and 6 hide most
            ' tabs and the region, customer-type, email and website search fields.
            Select Case lg_Edition
                Case 1, 6
                    utcEnquiryHistory.VisibleTabs(1).Visible = False
                    utcEnquiryHistory.VisibleTabs(3).Visible = False
                    utcEnquiryHistory.VisibleTabs(4).Visible = False
                    utcEnquiryHistory.VisibleTabs(5).Visible = False
                    utcEnquiryHistory.VisibleTabs(6).Visible = False
                    utcEnquiryHistory.VisibleTabs(7).Visible = False
                    utcEnquiryHistory.VisibleTabs(8).Visible = False
                    lblRegion.Visible = False
                    txtRegion.Visible = False

                    lblSCusType.Visible = False
                    lblSRegion.Visible = False
                    lblSEmail.Visible = False
                    cboSCustomerType.Visible = False
                    cboSRegion.Visible = False
                    txtSEmail.Visible = False
                    lblSWebsite.Visible = False
                    txtSWebsite.Visible = False

                    ' With those search fields gone, the search group shrinks to 295 by 230 and
                    ' its buttons move up to y = 175.
                    ultraSearchGrpBox.ExpandedSize = New Size(295, 230)
                    btnSearch.Location = New Point(100, 175)
                    btnShowAll.Location = New Point(186, 175)

                    lblEmailId.Location = New Point(9, 127)
                    txtEnqEmailid.Location = New Point(111, 124)
                    lblProEnquiryFor.Location = New Point(9, 154)
                    lstProdEnquiry.Location = New Point(111, 151)
                    lblSStatus.Location = New Point(18, 154)
                    cboSStatus.Location = New Point(100, 147)

                    lblStatuss.Location = New Point(9, 284)
                    txtStatus.Location = New Point(111, 280)

                    chkShowNextDetail.Visible = False
                ' Edition 2 hides tabs 3 and 4, several detail fields and the payment group. It
                ' moves the remaining search fields up one slot each and ends the search group at
                ' a height of 325.
                Case 2
                    utcEnquiryHistory.VisibleTabs(3).Visible = False
                    utcEnquiryHistory.VisibleTabs(4).Visible = False
                    chkShowNextDetail.Visible = False

                    lblWebsite.Visible = False
                    txtWebsite.Visible = False
                    lblReferredby.Visible = False
                    txtReferredBy.Visible = False
                    lblAttendedBy.Visible = False
                    txtAttendedBy.Visible = False
                    lblPriority.Visible = False
                    txtPriority.Visible = False

                    lblSWebsite.Visible = False
                    txtSWebsite.Visible = False

                    grpPayment.Visible = False

                    lblCustType.Location = New Point(18, 273)
                    txtCustomerType.Location = New Point(105, 272)

                    lblRemarks.Location = New Point(346, 87)
                    txtRemarks.Location = New Point(417, 84)

                    lblSCusType.Location = New Point(18, 183)
                    cboSCustomerType.Location = New Point(100, 177)
                    lblSRegion.Location = New Point(18, 207)
                    cboSRegion.Location = New Point(100, 204)
                    lblSStatus.Location = New Point(18, 234)
                    cboSStatus.Location = New Point(100, 231)

                    btnSearch.Location = New Point(100, 267)
                    btnShowAll.Location = New Point(186, 267)

                    ultraSearchGrpBox.ExpandedSize = New Size(295, 325)
                ' Editions 3 and 7 only force tabs 6 and 7 to be shown. The trial and module
                ' checks below can still change them.
                Case 3, 7
                    utcEnquiryHistory.VisibleTabs(6).Visible = True
                    utcEnquiryHistory.VisibleTabs(7).Visible = True
            End Select

            ' The trial check runs after the edition switch, so it overrides it. For editions 3, 4
            ' and 7, tab 5 follows FTPEnable, and tabs 3 and 4 are always hidden.
            If lg_LicenseType = LicenseType.Trial Then
                Select Case lg_Edition
                    Case 3, 4, 7

                        If FTPEnable = True Then
                            utcEnquiryHistory.VisibleTabs(5).Visible = True
                        Else
                            utcEnquiryHistory.VisibleTabs(5).Visible = False
                        End If

                        utcEnquiryHistory.VisibleTabs(3).Visible = False
                        utcEnquiryHistory.VisibleTabs(4).Visible = False
                End Select
            End If


            'Action against specific Module
            Select Case wl_ModID
                ' This runs last, so it hides tab 7 for the reassign module even in editions 3 and
                ' 7, where it was just shown. The FollowUp and EnquiryHistory cases leave the
                ' layout as it is.
                Case hgModuleId.ReAssignEnq
                    utcEnquiryHistory.VisibleTabs(7).Visible = False
                Case hgModuleId.FollowUp

                Case hgModuleId.EnquiryHistory

            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub wp_GetReport()
        ' The report form receives the current quotation ID and is shown modally. It is disposed
        ' in Finally, even if ShowDialog throws.
        Dim obj_frmReport As New frmReport
        Try
            obj_frmReport.wl_ID = wl_QhID
            obj_frmReport.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            obj_frmReport.Dispose()
        End Try
    End Sub
    Private Sub wp_AddTblStyleFollowup()
        Try

            With grdFollowUp
                ' The indexes follow the follow-up query's column order. Columns 4 to 7 (the next
                ' date, time and remarks, and the employee) start hidden. Only chkShowNextDetail
                ' shows them, and that checkbox is hidden in editions 1, 2 and 6.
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
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub chkShowNextDetail_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowNextDetail.CheckedChanged
        Try
            ' Shows or hides the same four columns that wp_AddTblStyleFollowup hides, so they
            ' track the checkbox state. If the grid has fewer than eight columns, the index error
            ' is shown as a message.
            If chkShowNextDetail.Checked Then
                With grdFollowUp
                    .Columns(4).Visible = True
                    .Columns(5).Visible = True
                    .Columns(6).Visible = True
                    .Columns(7).Visible = True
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
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


End Class
