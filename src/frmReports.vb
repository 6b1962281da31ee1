Imports System.IO

''' <summary>
''' Organization > Reports > Report (module 25, Org_ReportMain): the enquiry, follow-up and status
''' lists of every employee, in the style of frmMyTeamReports (which serves only the My and Team
''' modes). A tree node picks the report, the checked From/To dates bound it, Go shows it in the
''' grid and Export To Excel writes the grid to C:\Temp\EQMS.
''' </summary>
Public Class frmReports

    ''' <summary>
    ''' Holds the export right that Load reads for module 25. When gl_ProfileID is -1 the right is
    ''' not read, and the Excel button keeps whatever state the designer gave it.
    ''' </summary>
    Dim bw_Export As Boolean

#Region "Report"
    ''' <summary>
    ''' The rows of one organisation report (ReportType.Enquiry_List, Followup_list or Status_List),
    ''' limited to the dates given (Nothing for no bound; the to date counts as a whole day). The
    ''' dates go in as parameters; the bracketed aliases become the grid's column captions.
    ''' </summary>
    Public Shared Function wf_GetReport(ByVal Report As ReportType, ByVal FromDate As Nullable(Of Date), ByVal ToDate As Nullable(Of Date)) As DataTable
        Dim ls_Sql As String
        Dim ls_DateField As String
        Dim ls_OrderBy As String
        ' Collects the parameter values in the same order as their ? placeholders are appended
        ' below, because the placeholders are positional.
        Dim lo_Values As New List(Of Object)

        ' Each base query ends in an open WHERE clause so the date bounds can be appended with
        ' AND. Enquiry and Follow-up use WHERE 1 = 1 for this, while Status already restricts to
        ' enquiries whose status id is not 0.
        Select Case Report
            Case ReportType.Enquiry_List
                ls_Sql = "SELECT Enquiry.enqID AS [Enquiry No], Enquiry.enqDate AS [Enquiry Date], Employee.empName AS [Employee]," & _
                         " Enquiry.enqName AS [Customer Name], Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqTelephone AS [Telephone]," & _
                         " Enquiry.enqMoblie AS [Mobile], Enquiry.enqEmail AS [Email ID], Source.usrcName AS [Source], Region.usrcName AS [Region]," & _
                         " Enquiry.enqAmount AS [Enquiry Amount], Enquiry.enqNextFupDate AS [Next Followup Date], sysChild.syscName AS [Status]" & _
                         " FROM (((Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID)" & _
                         " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID)" & _
                         " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID)" & _
                         " LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID WHERE 1 = 1"
                ls_DateField = "Enquiry.enqDate"
                ls_OrderBy = "Enquiry.enqID"
            Case ReportType.Followup_list
                ls_Sql = "SELECT Followup.enqID AS [Enquiry No], Enquiry.enqName AS [Customer Name], Employee.empName AS [Employee]," & _
                         " Followup.fupDate AS [FollowUp Date], usrChild.usrcName AS [FollowUp Type], Followup.fupRemarks AS [FollowUp Remarks]," & _
                         " Followup.fupNextDate AS [Next FollowUp Date], Followup.fupNextRemarks AS [Next FollowUp Remarks]" & _
                         " FROM ((Followup LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID)" & _
                         " LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID)" & _
                         " LEFT JOIN Employee ON Followup.empID = Employee.empID WHERE 1 = 1"
                ls_DateField = "Followup.fupDate"
                ls_OrderBy = "Followup.enqID"
            Case ReportType.Status_List
                ls_Sql = "SELECT Enquiry.enqID AS [Enquiry No], Enquiry.enqDate AS [Enquiry Date], Employee.empName AS [Employee]," & _
                         " Enquiry.enqName AS [Customer Name], sysChild.syscName AS [Status], usrChild.usrcName AS [Reason]," & _
                         " Enquiry.enqStatusDate AS [Status Date], Enquiry.enqStatusRemarks AS [Status Remark]," & _
                         " Enquiry.enqAmount AS [Enquiry Amount], Enquiry.enqBookedAmount AS [Booked Amount]" & _
                         " FROM ((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID)" & _
                         " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID)" & _
                         " LEFT JOIN Employee ON Enquiry.empID = Employee.empID WHERE Enquiry.enqStatus_syscID <> 0"
                ls_DateField = "Enquiry.enqStatusDate"
                ls_OrderBy = "Enquiry.enqID"
            ' An unknown report type gets an empty table with no columns, so the grid shows
            ' nothing and no SQL runs.
            Case Else
                Return New DataTable
        End Select

        ' The from bound is cut to midnight, so a picker value of day D at 14:30 still includes
        ' rows from early on day D.
        If FromDate.HasValue Then
            ls_Sql &= " AND " & ls_DateField & " >= ?"
            lo_Values.Add(FromDate.Value.Date)
        End If
        ' The to bound becomes the next midnight with a strict less-than. A To value of day D at
        ' 09:00 therefore gives < D+1 00:00, which keeps rows timed any hour of day D. A plain <=
        ' D would drop them.
        If ToDate.HasValue Then
            ls_Sql &= " AND " & ls_DateField & " < ?"
            lo_Values.Add(ToDate.Value.Date.AddDays(1))
        End If
        ' Rows come out with the highest enquiry number first. Follow-ups sharing an enquiry
        ' number have no further ordering.
        ls_Sql &= " ORDER BY " & ls_OrderBy & " DESC"
        ' The array holds zero, one or two values, matching the placeholders appended above (from
        ' bound first, then to bound).
        Return modStart.wf_FillStatement(ls_Sql, lo_Values.ToArray())
    End Function

    ''' <summary>
    ''' Shows the selected report for the checked dates; the root node clears the grid.
    ''' </summary>
    Private Sub wp_Query()
        Dim ld_From As Nullable(Of Date)
        Dim ld_To As Nullable(Of Date)

        ' The grid is emptied first, so the root node or a failed query leaves it blank instead of
        ' showing the previous report.
        ultragrdReports.DataSource = Nothing
        ' A Tag of 0 marks the root node. Child nodes carry their ReportType as an Integer, which
        ' CInt and the CType below read back.
        If tvReports.SelectedNode Is Nothing OrElse CInt(tvReports.SelectedNode.Tag) = 0 Then Exit Sub
        lblHeading.Text = tvReports.SelectedNode.Text
        ' An unchecked picker leaves its Nullable without a value, which wf_GetReport treats as no
        ' bound on that side.
        If dtpFromDate.Checked Then ld_From = dtpFromDate.Value
        If dtpToDate.Checked Then ld_To = dtpToDate.Value
        ultragrdReports.DataSource = wf_GetReport(CType(tvReports.SelectedNode.Tag, ReportType), ld_From, ld_To)
    End Sub

    Private Sub wp_CreateTreeViewReports()
        Dim objnode As TreeNode

        ' The tree is cleared first so that calling this again does not add a second root.
        tvReports.Nodes.Clear()
        objnode = tvReports.Nodes.Add("Main", "EQMS")
        objnode.Tag = 0
        ' Each Tag is stored as an Integer so that wp_Query can convert it with CInt and CType.
        objnode.Nodes.Add("EnquiryList", "Enquiry List").Tag = CInt(ReportType.Enquiry_List)
        objnode.Nodes.Add("FollowUp", "Follow Up").Tag = CInt(ReportType.Followup_list)
        objnode.Nodes.Add("Status", "Status").Tag = CInt(ReportType.Status_List)
        objnode.Expand()
    End Sub
#End Region

#Region "Events"
    Private Sub frmReports_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try
            Me.Icon = My.Resources.GalbetiaLogo
            wp_CreateTreeViewReports()

            ' The export right of module 25, as frmMyTeamReports reads module 26's.
            If ObjectForm.gl_ProfileID <> -1 Then
                wf_CheckModuleRights(EnumModules.Org_ReportMain, bw_Export)
                tsbExportToExcel.Enabled = bw_Export
            End If

            ' The pickers start on the range that wp_GetThisMonthDate returns. Both are checked,
            ' so the first report is bounded on both sides.
            modLogin.wp_GetThisMonthDate(ld_FromDate, ld_ToDate)
            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub frmReports_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Clears the shared reference to this form so it no longer points at a closed instance.
        ObjectForm.ObjFrmReports = Nothing
    End Sub

    Private Sub tvReports_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvReports.AfterSelect
        ' Selecting a node runs the report at once with the current date settings, through the
        ' same error handling and cursor handling as the Go button.
        btnShow_Click(sender, e)
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            wp_Query()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ' The Finally restores the cursor even when the query throws.
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub tsbExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExportToExcel.Click
        Dim ls_ExportFolder As String = "C:\Temp\EQMS"
        Dim ls_ExportFilename As String

        Try
            ' With no report shown, or one with zero rows, the handler returns without creating a
            ' file.
            If ultragrdReports.DataSource Is Nothing OrElse ultragrdReports.Rows.Count = 0 Then Exit Sub
            ' The folder is created on first use. If it cannot be created, the error goes to the
            ' Catch below.
            If Not Directory.Exists(ls_ExportFolder) Then Directory.CreateDirectory(ls_ExportFolder)
            ' The file name is built from the node caption and the current date and time. Only /
            ' and : are replaced, because they cannot appear in a file name; other separators
            ' produced by the culture's date format pass through unchanged.
            ls_ExportFilename = ls_ExportFolder & "\EQMS_" & tvReports.SelectedNode.Text & "_" & _
                                Date.Now.ToShortDateString.Replace("/", "_") & "_" & Date.Now.ToLongTimeString.Replace(":", "_") & ".xls"
            excelExportsReports.Export(ultragrdReports, ls_ExportFilename)
            MsgBox("Data exported to Excel ! Filename: " & ls_ExportFilename, MsgBoxStyle.Information, "Export Report")
            ' Opens the new file with the program that Windows associates with .xls.
            Process.Start(ls_ExportFilename)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region

End Class
