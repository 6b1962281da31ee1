' Fills, trims and mails a list of enquiry customers on the send-mail form. wp_DataTable builds
' the form-level dt_CustomerGrid and binds it to both grids. wp_FillCustomerGrid loads rows by
' module id, list selections and date pickers, and wp_SplitEmailID expands cells holding several
' addresses into one row each. wp_SendMail walks the table, sends one Outlook message per live row
' and writes a status image and a message back into it. The styling methods index columns by
' position, so they rely on the column order set in wp_DataTable, and most methods show exceptions
' in a message box titled EQMS instead of rethrowing.
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Math
Partial Public Class frmSendMail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one SQL query in three mutually exclusive cases: some list selection set, only date
    ''' pickers checked, or nothing set. Each case fills dt_CustomerGrid and rebinds
    ''' grdCustomerList. Module 44 limits rows to the logged-in employee's enquiries and module 36
    ''' covers all of them; with any other module id the base query text stays empty before clauses
    ''' are appended.
    ''' </summary>
    Private Sub wp_FillCustomerGrid()
        Dim ls_SQL As String = ""
        Dim lo_ClsConB As New ClsConditionBuilder
        Dim ls_Condition As String
        Try
            '''''''common query
            Select Case wl_ModID
                Case 44
                    ls_SQL = "SELECT distinct enqName as [Customer Name],enqEmail As [E-MailID] FROM Enquiry left outer join enquiryproduct ON enquiryproduct.enqid = enquiry.enqid WHERE empID = " & ObjectForm.gl_EmpID
                Case 36
                    ls_SQL = "SELECT distinct enqName as [Customer Name],enqEmail As [E-MailID] FROM Enquiry left outer join enquiryproduct ON enquiryproduct.enqid = enquiry.enqid "
            End Select
            ' Any non-empty selection string takes this branch; date pickers alone are handled in
            ' the Else branch, and the case with no filter at all is handled in the block after
            ' it.
            If ws_CustTypeSelection <> "" Or ws_EnquiryTypeSelection <> "" Or ws_ProductSelection <> "" Or ws_RegionSelection <> "" Or ws_SourceSelection <> "" Then

                Select Case wl_ModID
                    Case 44
                        ls_SQL = ls_SQL & " AND enqStatus_syscID=0 "
                    Case 36
                        ls_SQL = ls_SQL & " WHERE enqStatus_syscID=0 "
                End Select
                ' The builder adds its enqEmail not-empty condition to the base query, so rows
                ' without an address are left out before the IN filters are appended.
                lo_ClsConB.BaseQuery = ls_SQL
                lo_ClsConB.Add("enqEmail", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.StringType, "", Nothing, True)
                ls_SQL = lo_ClsConB.GetQuery()

                ' Selection strings are spliced directly into IN (...), so each must already be a
                ' comma-separated list of ids; for example "3,5" gives enqType_usrcID In (3,5).
                If ws_EnquiryTypeSelection <> "" Then
                    ls_SQL = ls_SQL & " AND enqType_usrcID In (" & ws_EnquiryTypeSelection & ")"
                End If
                If ws_SourceSelection <> "" Then
                    ls_SQL = ls_SQL & " AND enqSource_usrcID In (" & ws_SourceSelection & ")"
                End If
                If ws_RegionSelection <> "" Then
                    ls_SQL = ls_SQL & " AND enqRegion_usrcID In (" & ws_RegionSelection & ")"
                End If
                If ws_CustTypeSelection <> "" Then
                    ls_SQL = ls_SQL & " AND enqCustType_usrcID IN (" & ws_CustTypeSelection & ")"
                End If
                If ws_ProductSelection <> "" Then
                    ls_SQL = ls_SQL & " AND Prodid IN (" & ws_ProductSelection & ")"
                End If

                ' Checkbox combinations of the pickers give the date range: both checked uses the
                ' picker values, only From runs up to today, and only To starts at the earliest
                ' enqDate in the table. With neither checked, no date clause is added in this
                ' branch.
                If (Me.dtpFromDt.Checked = True) And (Me.dtpToDate.Checked = True) Then
                    ' BaseQuery is reset so the builder's output is used here as a bare condition
                    ' appended after AND.
                    lo_ClsConB.BaseQuery = ""
                    lo_ClsConB.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, Me.dtpFromDt.Value, Me.dtpToDate.Value, True)
                    ls_Condition = lo_ClsConB.GetQuery
                    ls_SQL = ls_SQL & " AND " & ls_Condition
                End If
                If (Me.dtpFromDt.Checked = True) And (Me.dtpToDate.Checked = False) Then
                    lo_ClsConB.BaseQuery = ""
                    ' From-only passes the bounds as dd/MM/yyyy strings with today's date as the
                    ' upper bound, rather than the Date values used when both pickers are checked.
                    lo_ClsConB.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, Format(Me.dtpFromDt.Value, "dd/MM/yyyy"), Format(Now.Date, "dd/MM/yyyy"), True)
                    ls_Condition = lo_ClsConB.GetQuery
                    ls_SQL = ls_SQL & " AND " & ls_Condition
                End If
                If (Me.dtpToDate.Checked = True) And (Me.dtpFromDt.Checked = False) Then
                    ' The lower bound is the earliest enqDate in the whole enquiry table, not
                    ' limited by module or employee; CDate throws if that value is DBNull, and the
                    ' error ends in the message box.
                    Dim ldt_FirstEnDate As Date = CDate(clsDataStore.Access.GetSingleValue("SELECT min(enqDate) from enquiry"))
                    lo_ClsConB.BaseQuery = ""
                    lo_ClsConB.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, Format(ldt_FirstEnDate, "dd/MM/yyyy"), Format(Me.dtpToDate.Value, "dd/MM/yyyy"), True)
                    ls_Condition = lo_ClsConB.GetQuery
                    ls_SQL = ls_SQL & " AND " & ls_Condition
                End If
                ' Results go into the form-level dt_CustomerGrid that the splitting and sending
                ' methods read from.
                clsDataStore.Access.FillStatement(ls_SQL, dt_CustomerGrid)
                Me.grdCustomerList.DataSource = dt_CustomerGrid
            Else
                ' No list selection is set here, so only the status, address and date clauses are
                ' applied, in the same order as in the filtered branch.
                If (Me.dtpFromDt.Checked = True) And (Me.dtpToDate.Checked = True) Then
                    lo_ClsConB = New ClsConditionBuilder
                    Select Case wl_ModID
                        Case 44
                            ls_SQL = ls_SQL & " AND enqStatus_syscID=0 "
                        Case 36
                            ls_SQL = ls_SQL & " WHERE enqStatus_syscID=0 "
                    End Select
                    lo_ClsConB.BaseQuery = ls_SQL
                    lo_ClsConB.Add("enqEmail", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.StringType, "", Nothing, True)
                    ls_SQL = lo_ClsConB.GetQuery()

                    lo_ClsConB = New ClsConditionBuilder
                    lo_ClsConB.BaseQuery = ""
                    lo_ClsConB.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, Me.dtpFromDt.Value, Me.dtpToDate.Value, True)
                    ls_Condition = lo_ClsConB.GetQuery
                    ls_SQL = ls_SQL & " AND " & ls_Condition
                    clsDataStore.Access.FillStatement(ls_SQL, dt_CustomerGrid)
                    Me.grdCustomerList.DataSource = dt_CustomerGrid
                End If
                If (Me.dtpFromDt.Checked = True) And (Me.dtpToDate.Checked = False) Then
                    lo_ClsConB = New ClsConditionBuilder
                    Select Case wl_ModID
                        Case 44
                            ls_SQL = ls_SQL & " AND enqStatus_syscID=0 "
                        Case 36
                            ls_SQL = ls_SQL & " WHERE enqStatus_syscID=0 "
                    End Select
                    lo_ClsConB.BaseQuery = ls_SQL
                    lo_ClsConB.Add("enqEmail", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.StringType, "", Nothing, True)
                    ls_SQL = lo_ClsConB.GetQuery()

                    lo_ClsConB = New ClsConditionBuilder
                    lo_ClsConB.BaseQuery = ""
                    lo_ClsConB.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, Format(Me.dtpFromDt.Value, "dd/MM/yyyy"), Format(Now.Date, "dd/MM/yyyy"), True)
                    ls_Condition = lo_ClsConB.GetQuery
                    ls_SQL = ls_SQL & " AND " & ls_Condition
                    clsDataStore.Access.FillStatement(ls_SQL, dt_CustomerGrid)
                    Me.grdCustomerList.DataSource = dt_CustomerGrid
                End If
                If (Me.dtpToDate.Checked = True) And (Me.dtpFromDt.Checked = False) Then
                    Dim ldt_FirstEnDate As Date = CDate(clsDataStore.Access.GetSingleValue("SELECT min(enqDate) from enquiry"))
                    lo_ClsConB = New ClsConditionBuilder
                    Select Case wl_ModID
                        Case 44
                            ls_SQL = ls_SQL & " AND enqStatus_syscID=0 "
                        Case 36
                            ls_SQL = ls_SQL & " WHERE enqStatus_syscID=0 "
                    End Select
                    lo_ClsConB.BaseQuery = ls_SQL
                    lo_ClsConB.Add("enqEmail", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.StringType, "", Nothing, True)
                    ls_SQL = lo_ClsConB.GetQuery()

                    lo_ClsConB = New ClsConditionBuilder
                    lo_ClsConB.BaseQuery = ""
                    lo_ClsConB.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, Format(ldt_FirstEnDate, "dd/MM/yyyy"), Format(Me.dtpToDate.Value, "dd/MM/yyyy"), True)
                    ls_Condition = lo_ClsConB.GetQuery
                    ls_SQL = ls_SQL & " AND " & ls_Condition
                    clsDataStore.Access.FillStatement(ls_SQL, dt_CustomerGrid)
                    Me.grdCustomerList.DataSource = dt_CustomerGrid
                End If
            End If
            ' Reached only when no selection is set and neither picker is checked; this base query
            ' already carries the status clause, so only the address condition is added.
            If ws_CustTypeSelection = "" And ws_EnquiryTypeSelection = "" And ws_ProductSelection = "" And ws_RegionSelection = "" And ws_SourceSelection = "" And Me.dtpFromDt.Checked = False And Me.dtpToDate.Checked = False Then

                lo_ClsConB = New ClsConditionBuilder
                ls_SQL = String.Empty
                Select Case wl_ModID
                    Case 44
                        ls_SQL = "SELECT distinct enqName as [Customer Name], enqEmail As [E-MailID] FROM Enquiry left outer join enquiryproduct ON enquiryproduct.enqid = enquiry.enqid WHERE enqStatus_syscID=0 AND empID = " & ObjectForm.gl_EmpID
                    Case 36
                        ls_SQL = "SELECT distinct enqName as [Customer Name], enqEmail As [E-MailID] FROM Enquiry left outer join enquiryproduct ON enquiryproduct.enqid = enquiry.enqid WHERE enqStatus_syscID=0 "
                End Select
                lo_ClsConB.BaseQuery = ls_SQL
                lo_ClsConB.Add("enqEmail", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.StringType, "", Nothing, True)
                ls_SQL = lo_ClsConB.GetQuery()

                clsDataStore.Access.FillStatement(ls_SQL, dt_CustomerGrid)
                Me.grdCustomerList.DataSource = dt_CustomerGrid
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_RemoveCustomerGrid()
        Try
            If grdCustomerList.Rows.Count > 0 Then
                ' The grid's current row is mapped to its bound DataRowView, so the right
                ' table row is removed whatever order the grid shows.
                CType(grdCustomerList.CurrentRow.DataBoundItem, DataRowView).Row.Delete()
                ' AcceptChanges after Delete drops the row from the table for good instead of
                ' keeping it in the Deleted state; this is separate from the IsDeleted flag that
                ' the view filters on.
                dt_CustomerGrid.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Defines six columns in the order that the styling methods index them: 0 Select, 1 Customer
    ''' Name, 2 E-MailID, 3 IsDeleted, 4 Status, 5 Message. Adding or reordering columns here shifts
    ''' those indexes.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            dt_CustomerGrid = New DataTable
            dt_CustomerGrid.Columns.Add().ColumnName = "Select"
            dt_CustomerGrid.Columns.Item("Select").DataType = GetType(System.Boolean)
            dt_CustomerGrid.Columns.Item("Select").DefaultValue = False
            dt_CustomerGrid.Columns.Add().ColumnName = "Customer Name"
            dt_CustomerGrid.Columns.Item("Customer Name").DataType = GetType(System.String)
            dt_CustomerGrid.Columns.Item("Customer Name").DefaultValue = ""
            dt_CustomerGrid.Columns.Add().ColumnName = "E-MailID"
            dt_CustomerGrid.Columns.Item("E-MailID").DataType = GetType(System.String)
            dt_CustomerGrid.Columns.Item("E-MailID").DefaultValue = ""
            dt_CustomerGrid.Columns.Add().ColumnName = "IsDeleted"
            dt_CustomerGrid.Columns.Item("IsDeleted").DataType = GetType(System.Boolean)
            dt_CustomerGrid.Columns.Item("IsDeleted").DefaultValue = False
            ' Status has no default, so new rows hold DBNull until wp_SendMail stores a Success or
            ' Failure bitmap; the CellFormatting handler deals with that null.
            dt_CustomerGrid.Columns.Add().ColumnName = "Status"
            dt_CustomerGrid.Columns.Item("Status").DataType = GetType(System.Drawing.Bitmap)
            dt_CustomerGrid.Columns.Add().ColumnName = "Message"
            dt_CustomerGrid.Columns.Item("Message").DataType = GetType(System.String)
            dt_CustomerGrid.Columns.Item("Message").DefaultValue = ""

            wp_FillDefaultCustomerGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_FillDefaultCustomerGrid()
        Try
            ' The filter is set on DefaultView, which is what a DataTable bound as DataSource
            ' displays, so rows flagged IsDeleted are hidden from both grids while staying in the
            ' table; wp_SendMail skips them as well.
            dt_CustomerGrid.DefaultView.RowFilter = "IsDeleted = FALSE"
            Me.grdCustomerList.DataSource = dt_CustomerGrid
            ' Both grids share one table, so an edit or removal made through one grid shows in the
            ' other.
            Me.grdSendMailCustomer.DataSource = dt_CustomerGrid
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Positions 0 to 5 follow wp_DataTable's column order; only the name and address are shown in
    ''' this list.
    ''' </summary>
    Private Sub wp_AddtableStylesForCustomerList()
        With Me.grdCustomerList
            .Columns(0).Visible = False
            .Columns(1).HeaderText = "Customer Name"
            .Columns(1).Width = 300
            .Columns(1).Resizable = DataGridViewTriState.True
            .Columns(1).ReadOnly = True
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns(2).HeaderText = "E-Mail ID"
            .Columns(2).Width = 207
            .Columns(2).Resizable = DataGridViewTriState.False
            .Columns(2).ReadOnly = True
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(3).Visible = False
            .Columns(4).Visible = False
            .Columns(5).Visible = False

        End With
    End Sub

    ''' <summary>
    ''' Unlike the customer list, this grid also shows Status and Message, which wp_SendMail fills
    ''' in for each row.
    ''' </summary>
    Private Sub wp_AddTableStylesForFinalCustomerList()

        With Me.grdSendMailCustomer
            .Columns(0).Visible = False
            .Columns(1).HeaderText = "Customer Name"
            .Columns(1).Width = 195
            .Columns(1).Resizable = DataGridViewTriState.True
            .Columns(1).ReadOnly = True
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns(2).HeaderText = "E-Mail ID"
            .Columns(2).Width = 140
            .Columns(2).Resizable = DataGridViewTriState.True
            .Columns(2).ReadOnly = True
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns(3).Visible = False

            .Columns(4).HeaderText = "Status"
            .Columns(4).Width = 70
            .Columns(4).Resizable = DataGridViewTriState.True
            .Columns(4).ReadOnly = True
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns(5).HeaderText = "Message"
            .Columns(5).Width = 100
            .Columns(5).Resizable = DataGridViewTriState.True
            .Columns(5).ReadOnly = True
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        End With
    End Sub

    ''' <summary>
    ''' Status stays DBNull until a row is sent. .NET shows no image for it; Mono's image cell
    ''' throws while painting (and the paint error ends the program), so no image is handed over
    ''' here.
    ''' </summary>
    Private Sub grdSendMailCustomer_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles grdSendMailCustomer.CellFormatting
        If IsDBNull(e.Value) Then
            e.Value = Nothing
            e.FormattingApplied = True
        End If
    End Sub

    ''' <summary>
    ''' Loops over every row of the table, not the filtered view, and sends only rows with a
    ''' non-empty address and IsDeleted False. Each row has its own Try, so one failed send marks
    ''' that row and the loop moves on. The sent and failed counts are shown at the end.
    ''' </summary>
    Private Sub wp_SendMail()

        Dim OutlookApplication As New Microsoft.Office.Interop.Outlook.Application
        Dim Failcount, sentItemsCount As Integer
        Failcount = 0
        sentItemsCount = 0
        Try
            Me.Cursor = Cursors.WaitCursor
            For Each row_DataTable As DataRow In dt_CustomerGrid.Rows
                Try
                    If row_DataTable.Item("E-MailID") <> "" And row_DataTable.Item("IsDeleted") = False Then
                        Dim Mail As Microsoft.Office.Interop.Outlook.MailItem
                        Mail = OutlookApplication.CreateItem(Microsoft.Office.Interop.Outlook.OlItemType.olMailItem)
                        Mail.To = row_DataTable.Item("E-MailID")
                        Mail.Subject = Me.txtSubject.Text
                        ' If neither format button is checked, no body is set and the message goes
                        ' out with only its subject and any attachment.
                        If Me.rdbtnHTML.Checked = True Then
                            Mail.BodyFormat = Microsoft.Office.Interop.Outlook.OlBodyFormat.olFormatHTML
                            Mail.HTMLBody = Me.txtMsgText.Text
                        ElseIf Me.rdbtnText.Checked = True Then
                            Mail.BodyFormat = Microsoft.Office.Interop.Outlook.OlBodyFormat.olFormatPlain
                            Mail.Body = Me.txtMsgText.Text
                        End If
                        ' The attachment box holds one path, and that file is attached to every
                        ' message.
                        If Me.txtAttachFileBrowse.Text <> "" Then
                            Mail.Attachments.Add(Me.txtAttachFileBrowse.Text)
                        End If
                        Mail.Send()
                        ' Column lookup by name ignores case when there is no exact match, so
                        ' "status" and "message" reach the Status and Message columns.
                        row_DataTable.Item("status") = My.Resources.Resources.Success
                        row_DataTable.Item("message") = "Done"
                        sentItemsCount = sentItemsCount + 1
                    End If
                Catch ex As Exception
                    row_DataTable.Item("status") = My.Resources.Resources.Failure
                    row_DataTable.Item("message") = ex.Message
                    Failcount += 1
                End Try
            Next
            Me.lblSendMsg.Text = "Mails status"
            Me.lblFailCount.Text = Failcount
            Me.lblSuccessCount.Text = sentItemsCount
            ' The total is the row count of grdCustomerList, not sent plus failed, so rows skipped
            ' for an empty address still count toward it.
            Me.lblGtotalCount.Text = Me.grdCustomerList.Rows.Count
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the box first means a failed read leaves it empty instead of showing the previous
    ''' file's text.
    ''' </summary>
    Private Sub wp_ReadHTML_File(ByVal FileName As String)

        Try
            Me.txtMsgText.Text = ""
            Dim Str As String = File.ReadAllText(FileName)
            Me.txtMsgText.Text = Str

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Checks the body source for the chosen format, then the subject, and stores the outcome in
    ''' the form field ws_Flag. The subject check can only set it to False, so HTML with a file path
    ''' but no subject gives False. If neither format is checked, the result is whatever ws_Flag
    ''' held from the last call, unless the subject is empty. An exception returns False, the
    ''' Function's default.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean
        Try
            ' HTML mode validates the file path box, not txtMsgText, and clears the text mode's
            ' error so only one message shows.
            If Me.rdbtnHTML.Checked = True Then
                If Me.txtHtmlFilePath.Text = "" Then
                    errProvider.SetError(txtMsgText, "")
                    errProvider.SetError(txtHtmlFilePath, "Please select HTML file.")
                    txtHtmlFilePath.Focus()
                    Me.ws_Flag = False
                Else
                    Me.ws_Flag = True
                End If
            End If
            If Me.rdbtnText.Checked = True Then
                If Me.txtMsgText.Text = "" Then
                    errProvider.SetError(txtHtmlFilePath, "")
                    errProvider.SetError(txtMsgText, "Please enter text.")
                    txtMsgText.Focus()
                    Me.ws_Flag = False
                Else
                    Me.ws_Flag = True
                End If
            End If
            If Me.txtSubject.Text = "" Then
                errProvider.SetError(txtSubject, "")
                errProvider.SetError(txtSubject, "Please enter subject.")
                txtSubject.Focus()
                Me.ws_Flag = False
            End If
            Return Me.ws_Flag
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function

    ''' <summary>
    ''' Replaces each row with one row per address found in E-MailID, splitting first on commas and
    ''' then on semicolons and skipping empty pieces; for example "a,b;c" yields three rows a, b and
    ''' c under the same customer name. Pieces are not trimmed, so "a, b" gives " b" with a leading
    ''' space. New rows take the column defaults, so Select, IsDeleted, Status and Message start
    ''' fresh.
    ''' </summary>
    Private Sub wp_SplitEmailID()
        Dim dt_copyCustGrd As New DataTable
        ' The copy keeps the old rows to read from, because Clear empties dt_CustomerGrid's rows
        ' but leaves its columns for the new ones.
        dt_copyCustGrd = dt_CustomerGrid.Copy()
        dt_CustomerGrid.Clear()

        Try
            For Each dtrow As DataRow In dt_copyCustGrd.Rows
                Dim n_array() As String = Split(dtrow("E-MailID"), ",")
                Dim m_array() As String
                For i = 0 To n_array.Length - 1
                    m_array = Split(n_array(i), ";")
                    For j = 0 To m_array.Length - 1
                        Dim dr As DataRow = dt_CustomerGrid.NewRow()
                        If m_array(j) <> "" Then
                            dr("Customer Name") = dtrow("Customer Name")
                            dr("E-MailID") = m_array(j)
                            dt_CustomerGrid.Rows.Add(dr)
                            dt_CustomerGrid.AcceptChanges()
                        End If
                    Next
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
End Class
