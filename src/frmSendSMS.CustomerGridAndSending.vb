' Builds and sends a bulk SMS list for the form. One routine turns each filter's chosen ids into
' comma-separated strings held in form fields. The fill routine combines those strings, the two
' date pickers and the module id into SQL, and loads the result into dt_CustomerGrid. That table
' is created with a fixed column layout and is bound to both grids, so removing, splitting or
' sending rows shows in both at once. The send routine posts each remaining number to a configured
' URL template and writes a status image and a message back onto each row.
Imports GalbetiaKey
Partial Public Class frmSendSMS
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Only modules 43 and 35 get a base query; for any other wl_ModID the SQL starts empty. The 43
    ''' query is limited to the logged-in employee and already has a WHERE, while 35 has none. That
    ''' is why every status clause below adds "AND" for 43 and "WHERE" for 35.
    ''' </summary>
    Private Sub wp_FillCustomerGrid()
        Dim ls_Strsql As String = ""
        Dim ls_enqdate As String
        Dim obj_standardCondition As New ClsConditionBuilder
        Try
            Select Case wl_ModID

                Case 43
                    ls_Strsql = "SELECT distinct enqName as [Customer Name], enqMoblie As [Mobile No] FROM Enquiry " & _
                                "left outer join enquiryproduct ON enquiryproduct.enqid = enquiry.enqid " & _
                                "WHERE empID = " & ObjectForm.gl_EmpID

                Case 35
                    ls_Strsql = "SELECT distinct enqName as [Customer Name], enqMoblie As [Mobile No] FROM Enquiry " & _
                                "left outer join enquiryproduct ON enquiryproduct.enqid = enquiry.enqid "

            End Select
            ' This branch is taken when at least one list filter is set. The date pickers then
            ' narrow the result further; without any checked date, only the list filters apply.
            If ws_CustTypeSelection <> "" Or ws_EnquiryTypeSelection <> "" Or ws_ProductSelection <> "" Or ws_RegionSelection <> "" Or ws_SourceSelection <> "" Then
                Select Case wl_ModID
                    Case 43
                        ls_Strsql = ls_Strsql & " AND enqStatus_syscID=0"
                    Case 35
                        ls_Strsql = ls_Strsql & " WHERE enqStatus_syscID=0"

                End Select
                obj_standardCondition.BaseQuery = ls_Strsql
                ' The builder adds a not-equal-to-empty test on the mobile column to the base
                ' query, so customers with a blank number never reach the grid.
                obj_standardCondition.Add("enqMoblie", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.StringType, "", Nothing, True)
                ls_Strsql = obj_standardCondition.GetQuery
                If ws_EnquiryTypeSelection <> "" Then
                    ' The selection strings are already comma-joined ids, for example "3,7", which
                    ' makes this clause "IN (3,7)". They are inserted as they stand, without going
                    ' through the builder.
                    ls_Strsql = ls_Strsql & " AND enqType_usrcID In (" & ws_EnquiryTypeSelection & ")"
                End If
                If ws_SourceSelection <> "" Then
                    ls_Strsql = ls_Strsql & " AND enqSource_usrcID In (" & ws_SourceSelection & ")"
                End If
                If ws_RegionSelection <> "" Then
                    ls_Strsql = ls_Strsql & " AND enqRegion_usrcID In (" & ws_RegionSelection & ")"
                End If
                If ws_CustTypeSelection <> "" Then
                    ls_Strsql = ls_Strsql & " AND enqCustType_usrcID IN (" & ws_CustTypeSelection & ")"
                End If
                If ws_ProductSelection <> "" Then
                    ls_Strsql = ls_Strsql & " AND Prodid IN (" & ws_ProductSelection & ")"
                End If
                ' Exactly one of the three date cases can match. With both dates checked, the
                ' picker Date values go straight to the builder as a Between range.
                If dtpFromDt.Checked = True And dtpToDate.Checked = True Then
                    obj_standardCondition.BaseQuery = ""
                    obj_standardCondition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDt.Value, dtpToDate.Value, True)
                    ls_enqdate = obj_standardCondition.GetQuery()
                    ls_Strsql = ls_Strsql & " AND " & ls_enqdate
                End If
                If dtpFromDt.Checked = True And dtpToDate.Checked = False Then
                    obj_standardCondition.BaseQuery = ""
                    ' With only the start date checked, the range runs from that date to today.
                    ' Both ends are passed as dd/MM/yyyy strings, not as Date values.
                    obj_standardCondition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, Format(dtpFromDt.Value, "dd/MM/yyyy"), Format(Now.Date, "dd/MM/yyyy"), True)
                    ls_enqdate = obj_standardCondition.GetQuery()
                    ls_Strsql = ls_Strsql & " AND " & ls_enqdate
                End If
                If dtpToDate.Checked = True And dtpFromDt.Checked = False Then
                    ' With only the end date checked, the lower bound is the earliest enqDate in
                    ' the whole enquiry table, so the range covers everything up to the chosen
                    ' date.
                    Dim ld_minmDt As Date = clsDataStore.Access.GetSingleValue("SELECT min(enqDate) from enquiry")
                    obj_standardCondition.BaseQuery = ""
                    obj_standardCondition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, Format(ld_minmDt, "dd/MM/yyyy"), Format(dtpToDate.Value, "dd/MM/yyyy"), True)
                    ls_enqdate = obj_standardCondition.GetQuery()
                    ls_Strsql = ls_Strsql & " AND " & ls_enqdate
                End If
                clsDataStore.Access.FillStatement(ls_Strsql, dt_CustomerGrid)
                Me.grdCustomerList.DataSource = dt_CustomerGrid
            Else
                If dtpFromDt.Checked = True And dtpToDate.Checked = True Then
                    obj_standardCondition = New ClsConditionBuilder
                    Select Case wl_ModID
                        Case 43
                            ls_Strsql = ls_Strsql & " AND enqStatus_syscID=0"
                        Case 35
                            ls_Strsql = ls_Strsql & " WHERE enqStatus_syscID=0"
                    End Select
                    obj_standardCondition.BaseQuery = ls_Strsql
                    obj_standardCondition.Add("enqMoblie", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.StringType, "", Nothing, True)
                    ls_Strsql = obj_standardCondition.GetQuery
                    ' A second builder with an empty BaseQuery produces only the date condition,
                    ' which is then joined to the main query with AND.
                    obj_standardCondition = New ClsConditionBuilder
                    obj_standardCondition.BaseQuery = ""
                    obj_standardCondition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDt.Value, dtpToDate.Value, True)
                    ls_enqdate = obj_standardCondition.GetQuery()
                    ls_Strsql = ls_Strsql & " AND " & ls_enqdate
                    clsDataStore.Access.FillStatement(ls_Strsql, dt_CustomerGrid)
                    Me.grdCustomerList.DataSource = dt_CustomerGrid

                End If
                If dtpFromDt.Checked = True And dtpToDate.Checked = False Then
                    obj_standardCondition = New ClsConditionBuilder
                    Select Case wl_ModID
                        Case 43
                            ls_Strsql = ls_Strsql & " AND enqStatus_syscID=0"
                        Case 35
                            ls_Strsql = ls_Strsql & " WHERE enqStatus_syscID=0"
                    End Select
                    obj_standardCondition.BaseQuery = ls_Strsql
                    obj_standardCondition.Add("enqMoblie", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.StringType, "", Nothing, True)
                    ls_Strsql = obj_standardCondition.GetQuery
                    obj_standardCondition = New ClsConditionBuilder
                    obj_standardCondition.BaseQuery = ""
                    obj_standardCondition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, Format(dtpFromDt.Value, "dd/MM/yyyy"), Format(Now.Date, "dd/MM/yyyy"), True)
                    ls_enqdate = obj_standardCondition.GetQuery()
                    ls_Strsql = ls_Strsql & " AND " & ls_enqdate
                    clsDataStore.Access.FillStatement(ls_Strsql, dt_CustomerGrid)
                    Me.grdCustomerList.DataSource = dt_CustomerGrid

                End If

                If dtpToDate.Checked = True And dtpFromDt.Checked = False Then
                    Dim ld_minmDt As Date = clsDataStore.Access.GetSingleValue("SELECT min(enqDate) from enquiry")
                    obj_standardCondition = New ClsConditionBuilder
                    Select Case wl_ModID
                        Case 43
                            ls_Strsql = ls_Strsql & " AND enqStatus_syscID=0"
                        Case 35
                            ls_Strsql = ls_Strsql & " WHERE enqStatus_syscID=0"
                    End Select
                    obj_standardCondition.BaseQuery = ls_Strsql
                    obj_standardCondition.Add("enqMoblie", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.StringType, "", Nothing, True)
                    ls_Strsql = obj_standardCondition.GetQuery
                    obj_standardCondition = New ClsConditionBuilder
                    obj_standardCondition.BaseQuery = ""
                    obj_standardCondition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, Format(ld_minmDt, "dd/MM/yyyy"), Format(dtpToDate.Value, "dd/MM/yyyy"), True)
                    ls_enqdate = obj_standardCondition.GetQuery()
                    ls_Strsql = ls_Strsql & " AND " & ls_enqdate
                    clsDataStore.Access.FillStatement(ls_Strsql, dt_CustomerGrid)
                    Me.grdCustomerList.DataSource = dt_CustomerGrid

                End If
            End If
            ' With no list filters and no dates, the query is rebuilt from scratch. Here the
            ' status test sits inside the base SQL, so both modules use WHERE.
            If ws_CustTypeSelection = "" And ws_EnquiryTypeSelection = "" And ws_ProductSelection = "" And ws_RegionSelection = "" And ws_SourceSelection = "" And dtpFromDt.Checked = False And dtpToDate.Checked = False Then
                obj_standardCondition = New ClsConditionBuilder
                ls_Strsql = String.Empty
                Select Case wl_ModID
                    Case 43
                        ls_Strsql = "SELECT distinct enqName as [Customer Name], enqMoblie As [Mobile No] FROM Enquiry " & _
                                    "left outer join enquiryproduct ON enquiryproduct.enqid = enquiry.enqid" & _
                                    " WHERE enqStatus_syscID=0 AND empID = " & ObjectForm.gl_EmpID
                    Case 35
                        ls_Strsql = "SELECT distinct enqName as [Customer Name], enqMoblie As [Mobile No] FROM Enquiry " & _
                                    "left outer join enquiryproduct ON enquiryproduct.enqid = enquiry.enqid" & _
                                    " WHERE enqStatus_syscID=0"
                End Select
                obj_standardCondition.BaseQuery = ls_Strsql
                obj_standardCondition.Add("enqMoblie", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.StringType, "", Nothing, True)
                ls_Strsql = obj_standardCondition.GetQuery
                clsDataStore.Access.FillStatement(ls_Strsql, dt_CustomerGrid)
                Me.grdCustomerList.DataSource = dt_CustomerGrid
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Because both grids share dt_CustomerGrid, a row removed through the customer grid also
    ''' leaves the send grid.
    ''' </summary>
    Private Sub wp_RemoveCustomerGrid()
        Try
            If grdCustomerList.Rows.Count > 0 Then
                ' The grid's current row is mapped to its bound DataRowView, so the right
                ' table row is removed whatever order the grid shows.
                CType(grdCustomerList.CurrentRow.DataBoundItem, DataRowView).Row.Delete()
                ' Delete marks an already-accepted row as Deleted. AcceptChanges then removes it
                ' from the table for good, so later loops over Rows never meet it.
                dt_CustomerGrid.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Creates the shared table and fixes its column order: Select, Customer Name, Mobile No,
    ''' IsDeleted, Status, Message. The grid style routines address these columns by index 0 to 5,
    ''' so a reorder here must be matched there. The SQL aliases [Customer Name] and [Mobile No]
    ''' match these column names.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            dt_CustomerGrid = New DataTable
            dt_CustomerGrid.Columns.Add().ColumnName = "Select"
            dt_CustomerGrid.Columns("Select").DataType = GetType(System.Boolean)
            dt_CustomerGrid.Columns("Select").DefaultValue = False
            dt_CustomerGrid.Columns.Add().ColumnName = "Customer Name"
            dt_CustomerGrid.Columns("Customer Name").DataType = GetType(System.String)
            dt_CustomerGrid.Columns("Customer Name").DefaultValue = ""
            dt_CustomerGrid.Columns.Add().ColumnName = "Mobile No"
            dt_CustomerGrid.Columns("Mobile No").DataType = GetType(System.String)
            dt_CustomerGrid.Columns("Mobile No").DefaultValue = ""
            dt_CustomerGrid.Columns.Add().ColumnName = "IsDeleted"
            dt_CustomerGrid.Columns("IsDeleted").DataType = GetType(System.Boolean)
            dt_CustomerGrid.Columns("IsDeleted").DefaultValue = False
            dt_CustomerGrid.Columns.Add().ColumnName = "Status"
            ' Status holds a Bitmap, and the send routine puts resource images here. Having no
            ' default, it starts out DBNull.
            dt_CustomerGrid.Columns("Status").DataType = GetType(System.Drawing.Bitmap)
            dt_CustomerGrid.Columns.Add().ColumnName = "Message"
            dt_CustomerGrid.Columns("Message").DataType = GetType(System.String)
            dt_CustomerGrid.Columns("Message").DefaultValue = ""
            wp_FillDefaultCustomerGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try

    End Sub

    Private Sub wp_FillDefaultCustomerGrid()
        Try

            ' A DataTable bound to a grid is shown through its DefaultView. This filter therefore
            ' hides rows flagged IsDeleted in both grids, without removing them from the table.
            dt_CustomerGrid.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdCustomerList.DataSource = dt_CustomerGrid
            grdSendSMSCustomer.DataSource = dt_CustomerGrid
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' The indexes follow the column order set when the table is created, and the columns exist
    ''' only after the grid is bound. Only the name and the number are shown; Select, IsDeleted,
    ''' Status and Message are hidden.
    ''' </summary>
    Private Sub wp_AddtableStylesForCustomerList()
        With grdCustomerList

            .Columns(0).Visible = False
            .Columns(1).HeaderText = "Customer Name"
            .Columns(1).Width = 300
            .Columns(1).Resizable = DataGridViewTriState.True
            .Columns(1).ReadOnly = True
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(2).HeaderText = "Mobile No."
            .Columns(2).Width = 166
            .Columns(2).Resizable = DataGridViewTriState.False
            .Columns(2).ReadOnly = True
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(3).Visible = False
            .Columns(4).Visible = False
            .Columns(5).Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Unlike the customer list, this grid also shows Status (column 4) and Message (column 5),
    ''' which the send routine fills in per row.
    ''' </summary>
    Private Sub wp_AddTableStylesForFinalCustomerList()
        With grdSendSMSCustomer
            .Columns(0).Visible = False
            .Columns(1).HeaderText = "Customer Name"
            .Columns(1).Width = 180
            .Columns(1).Resizable = DataGridViewTriState.True
            .Columns(1).ReadOnly = True
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(2).HeaderText = "Mobile No."
            .Columns(2).Width = 120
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
    Private Sub grdSendSMSCustomer_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles grdSendSMSCustomer.CellFormatting
        If IsDBNull(e.Value) Then
            e.Value = Nothing
            e.FormattingApplied = True
        End If
    End Sub

    Private Sub wp_SendSMS()
        Dim ls_SMSUrl As String
        Dim ls_UserName As String
        Dim ls_Password As String
        Dim ls_ReplaceUN As String = "@un@"
        Dim ls_ReplacePwd As String = "@pwd@"
        Dim ls_ReplaceSid As String = "@sID@"
        Dim ls_ReplaceMno As String = "@mno@"
        Dim ls_ReplaceMsg As String = "@msg@"
        Dim ls_SenderName As String
        Dim ldr_ProductEnquiry As System.Data.DataRow
        Dim ls_result As String
        Dim ls_Surl As String
        Dim ls_failcount As Integer
        Dim ls_succsccount As Integer

        Dim lWebClient As Net.WebClient
        ls_SMSUrl = String.Empty
        ls_UserName = String.Empty
        ls_Password = String.Empty
        ls_SenderName = String.Empty
        ls_result = String.Empty
        ls_failcount = 0
        ls_succsccount = 0
        Try
            ' The wait cursor is switched back to the arrow only at the end of the normal path.
            Me.Cursor = Cursors.WaitCursor
            ls_SMSUrl = BasCommon.SMSURL
            ls_UserName = BasCommon.SMSUserName
            ls_Password = BasCommon.SMSPassword
            ls_SenderName = BasCommon.SMSSenderName
            ls_SMSUrl = ls_SMSUrl.Replace(ls_ReplaceUN, Uri.EscapeDataString(ls_UserName))
            ls_SMSUrl = ls_SMSUrl.Replace(ls_ReplacePwd, Uri.EscapeDataString(ls_Password))
            ls_SMSUrl = ls_SMSUrl.Replace(ls_ReplaceSid, Uri.EscapeDataString(ls_SenderName))
            ls_SMSUrl = ls_SMSUrl.Replace(ls_ReplaceMsg, Uri.EscapeDataString(txtSMSContain.Text))
            ' Credentials, sender and message are put into the template once above. Only the
            ' mobile number changes per row.
            For Each ldr_ProductEnquiry In dt_CustomerGrid.Rows
                Try
                    ' The loop walks every table row, including those the view filter hides, so
                    ' IsDeleted is tested here. A row with an empty number is skipped and counted
                    ' as neither success nor failure.
                    If CBool(ldr_ProductEnquiry("Mobile No") <> "" And ldr_ProductEnquiry("IsDeleted") = False) Then
                        ' Success is decided only by UploadString returning without an exception;
                        ' a fresh WebClient is created for each number.
                        lWebClient = New Net.WebClient()
                        ls_Surl = ls_SMSUrl.Replace(ls_ReplaceMno, Uri.EscapeDataString(ldr_ProductEnquiry("Mobile No")))
                        ls_result = lWebClient.UploadString(ls_Surl, "POST")
                        ' DataRow column lookup by name ignores case, so "status" and "message"
                        ' reach the Status and Message columns.
                        ldr_ProductEnquiry("status") = My.Resources.Success
                        ldr_ProductEnquiry("message") = "Done"
                        ls_succsccount += 1
                    End If
                Catch ex As Exception
                    ldr_ProductEnquiry("status") = My.Resources.Failure
                    ldr_ProductEnquiry("message") = ex.Message
                    ls_failcount += 1
                End Try

            Next
            lblSendMsg.Text = "SMS status"
            lblFailCount.Text = ls_failcount
            lblSuccessCount.Text = ls_succsccount
            ' The total is the customer grid's visible row count, not success plus failure. For
            ' example, with five rows of which one has an empty number, the total is 5 while the
            ' two counts add up to at most 4.
            lblGtotalCount.Text = grdCustomerList.Rows.Count
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try

    End Sub
    ''' <summary>
    ''' Replaces every row with one row per phone number. A value such as "98,97;96" is split on
    ''' commas into "98" and "97;96", then on semicolons, giving three rows that share the customer
    ''' name.
    ''' </summary>
    Private Sub wp_SplitMobileNo()
        Dim dt_FillSendSMSGrid As New DataTable
        Dim ldr_ProductEnquiry As DataRow
        Dim ls_MobNo() As String
        Dim i As Integer
        Dim ls_MobNo1() As String
        Dim j As Integer
        Dim Dr As DataRow
        dt_FillSendSMSGrid = dt_CustomerGrid.Copy
        ' The table is cleared before the Try. If an error occurs partway, the table keeps only
        ' the rows rebuilt so far, while the copy holds the originals.
        dt_CustomerGrid.Clear()
        Try
            For Each ldr_ProductEnquiry In dt_FillSendSMSGrid.Rows
                ls_MobNo = Split(ldr_ProductEnquiry("Mobile No"), ",")
                For i = 0 To ls_MobNo.Length - 1
                    ls_MobNo1 = Split(ls_MobNo(i), ";")
                    For j = 0 To ls_MobNo1.Length - 1
                        ' New rows take the column defaults: Select and IsDeleted False, Message
                        ' "", Status DBNull. Only the name and the number are copied across.
                        Dr = dt_CustomerGrid.NewRow
                        ' Empty pieces, such as those left by a trailing or doubled separator, are
                        ' dropped. Duplicate numbers are kept, so each gets its own row and its
                        ' own send.
                        If ls_MobNo1(j) <> "" Then
                            Dr("Customer Name") = ldr_ProductEnquiry("Customer Name")
                            Dr("Mobile No") = ls_MobNo1(j)
                            dt_CustomerGrid.Rows.Add(Dr)
                            ' Accepting each added row leaves it Unchanged. A later Delete and
                            ' AcceptChanges in the removal routine then take it out of the table.
                            dt_CustomerGrid.AcceptChanges()
                        End If
                    Next
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' For each of the five filters, the first column of every row in its selection table is joined
    ''' with commas. For example, ids 3 and 7 become "3,7," and then "3,7" once the last comma is
    ''' cut. An empty result means no restriction, and the fill routine then leaves that filter out.
    ''' </summary>
    Private Sub wp_SetFilterCondition()
        Dim ldr_EnquiryType As DataRow
        Dim ldr_CustomerType As DataRow
        Dim ldr_Region As DataRow
        Dim ldr_product As DataRow
        Dim ldr_Source As DataRow

        Try
            ws_EnquiryDate = String.Empty
            ws_EnquiryTypeSelection = String.Empty
            ws_SourceSelection = String.Empty
            ws_CustTypeSelection = String.Empty
            ws_RegionSelection = String.Empty
            ws_ProductSelection = String.Empty
            If chkboxAllType.Checked = False Then
                ' The list box item count only decides whether to read the selection table; the
                ' ids themselves come from the table rows, not from the list box.
                If lstboxTypeTo.Items.Count > 0 Then
                    For Each ldr_EnquiryType In dt_EnquiryTypeSelect.Rows
                        ws_EnquiryTypeSelection = ws_EnquiryTypeSelection & ldr_EnquiryType.Item(0).ToString & ","
                    Next
                End If
                If Len(ws_EnquiryTypeSelection) > 0 Then
                    ws_EnquiryTypeSelection = ws_EnquiryTypeSelection.Substring(0, Len(ws_EnquiryTypeSelection) - 1)
                End If
            ElseIf chkboxAllType.Checked = True Then
                ws_EnquiryTypeSelection = String.Empty
            End If
            If chkboxAllSource.Checked = False Then
                If lstboxSourceTo.Items.Count > 0 Then
                    For Each ldr_Source In dt_SourceSelect.Rows
                        ws_SourceSelection = ws_SourceSelection & ldr_Source.Item(0).ToString & ","
                    Next
                End If
                If Len(ws_SourceSelection) > 0 Then
                    ws_SourceSelection = ws_SourceSelection.Substring(0, Len(ws_SourceSelection) - 1)
                End If
            ElseIf chkboxAllSource.Checked = True Then
                ws_SourceSelection = String.Empty
            End If
            If chkboxAllCustType.Checked = False Then
                If lstboxCustTypeTo.Items.Count > 0 Then
                    For Each ldr_CustomerType In dt_CustomerTypeSelect.Rows
                        ws_CustTypeSelection = ws_CustTypeSelection & ldr_CustomerType.Item(0).ToString & ","
                    Next
                End If
                If Len(ws_CustTypeSelection) > 0 Then
                    ws_CustTypeSelection = ws_CustTypeSelection.Substring(0, Len(ws_CustTypeSelection) - 1)

                End If
            ElseIf chkboxAllCustType.Checked = True Then
                ws_CustTypeSelection = String.Empty
            End If
            If chkboxAllRegion.Checked = False Then
                If lstboxRegionTo.Items.Count > 0 Then
                    For Each ldr_Region In dt_CustomerRegionSelect.Rows
                        ws_RegionSelection = ws_RegionSelection & ldr_Region.Item(0).ToString & ","
                    Next
                End If
                If Len(ws_RegionSelection) > 0 Then
                    ws_RegionSelection = ws_RegionSelection.Substring(0, Len(ws_RegionSelection) - 1)

                End If
            ElseIf chkboxAllRegion.Checked = True Then
                ws_RegionSelection = String.Empty
            End If

            If chkboxAllProduct.Checked = False Then
                If lstProductTo.Items.Count > 0 Then
                    For Each ldr_product In dt_ProductListSelect.Rows
                        ws_ProductSelection = ws_ProductSelection & ldr_product.Item(0).ToString & ","
                    Next
                End If
                ' Nothing converted to Integer is 0, so this test means the same as the "Len > 0"
                ' checks used for the other filters.
                If Not Len(ws_ProductSelection) = Nothing Then
                    ws_ProductSelection = ws_ProductSelection.Substring(0, Len(ws_ProductSelection) - 1)
                End If
            ElseIf chkboxAllProduct.Checked = True Then
                ws_ProductSelection = String.Empty
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try

    End Sub

End Class
