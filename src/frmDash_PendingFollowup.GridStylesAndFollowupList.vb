' Loads and shows enquiries whose next followup is due, for one employee or for a team, and lays
' out the grids and labels of the pending-followup dashboard. wp_Fill builds a query from wl_EmpID
' or wl_TeamID and lg_Edition, fills a new DataTable through clsDataStore.Access, binds it to
' grdEnquiry and only then applies the column styles, because the styling routines address columns
' by position. wp_FillEmployeeName and wp_FillTeamName both write to lblEmpName, so whichever runs
' last decides its text. wp_Clear empties the shared tables odt_RetEnquiry, dt_EnqProdDetail and
' dt_FollowUpDetail together with the detail text boxes. Errors in most routines are shown in a
' message box rather than passed on to the caller.
Option Explicit On

Partial Public Class frmDash_PendingFollowup
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'contains retrieved data from Db


#Region "Table Styles"
    ''' <summary>
    ''' Reads the team's name with a single-value lookup keyed on wl_TeamID and shows it as "Team :
    ''' name" in lblEmpName, the same label wp_FillEmployeeName writes to; if the lookup throws, the
    ''' label keeps its previous text and the error is shown.
    ''' </summary>
    Private Sub wp_FillTeamName()
        Try

            Dim strQry As String = "SELECT tName FROM Team WHERE tID =" & wl_TeamID
            Dim strTeamName As String = clsDataStore.Access.GetSingleValue(strQry)

            Me.lblEmpName.Text = "Team : " & strTeamName
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Sets headers, widths and left alignment on the first five columns of grdEnquiry, matching
    ''' the order of the five columns selected in wp_Fill; the headers replace the SQL aliases, so
    ''' Customer becomes Customer Name. It has no error handler of its own and indexes columns by
    ''' position, so it must run only after a source with at least five columns is bound, which is
    ''' why wp_Fill calls it only after binding. The fixed widths add up to 915 pixels.
    ''' </summary>
    Public Sub wp_AddTableStylesToEnquiry()
        With Me.grdEnquiry
            .Columns(0).HeaderText = "Enquiry No"
            .Columns(0).ReadOnly = True
            .Columns(0).Resizable = DataGridViewTriState.True
            .Columns(0).Width = 120
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns(1).HeaderText = "Customer Name"
            .Columns(1).ReadOnly = True
            .Columns(1).Resizable = DataGridViewTriState.True
            .Columns(1).Width = 300
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns(2).HeaderText = "Next Followup Date"
            .Columns(2).ReadOnly = True
            .Columns(2).Resizable = DataGridViewTriState.True
            .Columns(2).Width = 150
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns(3).HeaderText = "Next Followup Time"
            .Columns(3).ReadOnly = True
            .Columns(3).Resizable = DataGridViewTriState.True
            .Columns(3).Width = 122
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns(4).HeaderText = "Next Followup Remarks"
            .Columns(4).ReadOnly = True
            .Columns(4).Resizable = DataGridViewTriState.True
            .Columns(4).Width = 223
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End With
    End Sub
    ''' <summary>
    ''' Styles nine columns of grdFollowUp by position, so the bound source must supply at least
    ''' nine columns in this order; an out-of-range index is caught and shown in the message box.
    ''' Columns 0 to 5 can be resized by the user, while columns 6 to 8 stay at their set width.
    ''' </summary>
    Private Sub wp_AddStylesToFollowup()
        Try
            With Me.grdFollowUp

                .Columns(0).HeaderText = "Followup Date"
                .Columns(0).ReadOnly = True
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).Width = 90
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Followup Time"
                .Columns(1).ReadOnly = True
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).Width = 90
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Followup Type"
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 90
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Followup Remarks"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 100
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Followup Next Date"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 90
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Followup Next Time"
                .Columns(5).ReadOnly = True
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).Width = 90
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Followup Next Remarks"
                .Columns(6).ReadOnly = True
                .Columns(6).Resizable = DataGridViewTriState.False
                .Columns(6).Width = 100
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Enquiry Remarks"
                .Columns(7).ReadOnly = True
                .Columns(7).Resizable = DataGridViewTriState.False
                .Columns(7).Width = 100
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).HeaderText = "Followup By"
                .Columns(8).ReadOnly = True
                .Columns(8).Resizable = DataGridViewTriState.False
                .Columns(8).Width = 100
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Hides the first two columns of grdProductDetail and styles the other four, right-aligning
    ''' Quantity, Rate and Amount so the numbers line up; the source must provide at least six
    ''' columns in this order.
    ''' </summary>
    Private Sub wp_AddStylesToProductDetails()
        Try
            With Me.grdProductDetail
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).HeaderText = "Product Name"
                .Columns(2).ReadOnly = True 'to prevent editing 
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 258
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Quantity"
                .Columns(3).ReadOnly = True 'to prevent editing 
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 50
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(4).HeaderText = "Rate"
                .Columns(4).ReadOnly = True 'to prevent editing 
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 50
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(5).HeaderText = "Amount"
                .Columns(5).ReadOnly = True 'to prevent editing 
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).Width = 100
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            End With
            ' Header cells are centred for the whole grid, separately from the per-column
            ' alignment above, which applies only to data cells.
            Me.grdProductDetail.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "fillcontrols"

    ''' <summary>
    ''' Looks up the employee's name by wl_EmpID and shows it as "Employee : name" in lblEmpName,
    ''' replacing any team name written there by wp_FillTeamName.
    ''' </summary>
    Private Sub wp_FillEmployeeName()
        Try

            Dim strQry As String = "SELECT empName FROM Employee WHERE empID =" & wl_EmpID
            Dim lstr_EmpName As String = clsDataStore.Access.GetSingleValue(strQry)
            Me.lblEmpName.Text = "Employee : " & lstr_EmpName

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region


    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    ''' <summary>
    ''' Resets the screen for the next enquiry by removing all rows from the three shared tables,
    ''' then blanking every detail text box and the customer label. The tables are cleared first, so
    ''' if clearing one of them throws, the text boxes keep their old values and only the message
    ''' box appears.
    ''' </summary>
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            'clear the controls
            odt_RetEnquiry.Clear()
            dt_EnqProdDetail.Clear()
            dt_FollowUpDetail.Clear()
            Me.txtAddress.Text = ""
            Me.txtAttendedBy.Text = ""
            Me.txtEmailId.Text = ""
            Me.txtEnquiryNo.Text = ""
            Me.txtMobileNo.Text = ""
            Me.txtName.Text = ""
            Me.txtReferredBy.Text = ""
            Me.txtRemarks.Text = ""
            Me.txtTelNo.Text = ""
            Me.txtWebsite.Text = ""

            Me.txtNextFollowupDate.Text = ""
            Me.txtNextFollowupRemarks.Text = ""
            Me.txtNextFollowupTime.Text = ""

            Me.txtCustomerType.Text = ""
            Me.txtSource.Text = ""
            Me.txtPriority.Text = ""
            Me.txtContactPerson.Text = ""
            Me.txtRegion.Text = ""
            Me.txtTime.Text = ""
            Me.txtDate.Text = ""

            Me.txtAmount.Text = ""
            Me.txtStatus.Text = ""
            Me.lblCusname.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub
#Region "Fill"
    ''' <summary>
    ''' Fills pending followups for selected employees.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            Dim dt_RetrievedData As New DataTable
            Dim lobj_CondBuilder As New clsConditionBuilder
            Dim SQLQuerya As String = String.Empty
            Dim SQLQueryb As String = String.Empty
            Dim SQLQueryc As String = String.Empty
            ' An employee ID takes precedence: when wl_EmpID is non-zero the team branch is
            ' skipped even if wl_TeamID is also set.
            If wl_EmpID <> 0 Then

                ' lg_Edition chooses between two SQL forms of the same five columns: editions 1,
                ' 2, 3 and 6 format the date as dd-MM-yyyy and the time as HH:mm with format(),
                ' while editions 4 and 7 use convert style 111, giving year/month/day with
                ' slashes, and style 108 cut to its first five characters, so a time of 14:35:20
                ' becomes 14:35.
                Select Case lg_Edition

                    Case 1, 2, 3, 6

                        SQLQuerya = "SELECT Enquiry.enqID AS" & _
                                    " [Enquiry No], Enquiry.enqName AS [Customer]," & _
                                    " format(Enquiry.enqNextFupDate,'dd-MM-yyyy') AS [Next Followup Date], " & _
                                    " format(Enquiry.enqNextFupTime,'HH:mm') AS [Next Followup Time]," & _
                                    " Enquiry.enqNextFupRemarks AS [Next Followup Remarks]" & _
                                    " FROM(Enquiry) WHERE Enquiry.enqStatus_syscID=0"

                    Case 4, 7
                        SQLQuerya = "SELECT Enquiry.enqID AS" & _
                                    " [Enquiry No], Enquiry.enqName AS [Customer]," & _
                                    " convert(varchar,Enquiry.enqNextFupDate,111) AS [Next Followup Date], " & _
                                    " substring(convert(varchar,Enquiry.enqNextFupTime,108),1,5) AS [Next Followup Time]," & _
                                    " Enquiry.enqNextFupRemarks AS [Next Followup Remarks]" & _
                                    " FROM Enquiry WHERE Enquiry.enqStatus_syscID=0"

                End Select
                ' The condition builder takes the base query and adds an upper bound on
                ' enqNextFupDate; Now.Date is today at midnight, so enquiries whose next followup
                ' date is on or before that moment are selected.
                With lobj_CondBuilder
                    .BaseQuery = SQLQuerya
                    .Add("Enquiry.enqNextFupDate", clsConditionBuilder.ComparisionOperator.LessThanOrEqualTo, clsConditionBuilder.DataType.DateTime, Now.Date, Nothing, True)
                End With
                SQLQuerya = lobj_CondBuilder.GetQuery
                ' The employee filter and the ordering are appended to the builder's output as
                ' plain text beginning with AND, which relies on the WHERE clause already present
                ' in the base query.
                SQLQuerya = SQLQuerya & " AND Enquiry.empID=" & Me.wl_EmpID & " ORDER by Enquiry.EnqId"

            ElseIf wl_TeamID <> 0 Then
                SQLQuerya = String.Empty
                SQLQueryb = String.Empty
                SQLQueryc = String.Empty
                lobj_CondBuilder = New clsConditionBuilder
                Select Case lg_Edition
                    Case 1, 2, 3, 6
                        ' The team query is an outer SELECT over a derived table; this text opens
                        ' the derived table's parenthesis and its first inner SELECT, and the
                        ' outer SELECT turns inner aliases such as NextFollowupDate into the
                        ' spaced headers the grid styling expects.
                        SQLQueryb = "SELECT EnquiryNo AS [Enquiry No],Customer,NextFollowupDate AS [Next Followup Date], " & _
                                    "NextFollowupTime AS [Next Followup Time],NextFollowupRemarks AS [Next Followup Remarks] " & _
                                    "FROM (  SELECT Enquiry.enqID AS [EnquiryNo], Enquiry.enqName AS [Customer], " & _
                                    "format(Enquiry.enqNextFupDate,'dd-MM-yyyy') AS [NextFollowupDate],  " & _
                                    "format(Enquiry.enqNextFupTime,'HH:mm') AS [NextFollowupTime],  " & _
                                    "Enquiry.enqNextFupRemarks AS [NextFollowupRemarks] FROM Enquiry " & _
                                    "WHERE Enquiry.enqStatus_syscID=0"

                    Case 4, 7
                        SQLQueryb = "SELECT EnquiryNo AS [Enquiry No],Customer,NextFollowupDate AS [Next Followup Date], " & _
                                   "NextFollowupTime AS [Next Followup Time],NextFollowupRemarks AS [Next Followup Remarks] " & _
                                   "FROM (  SELECT Enquiry.enqID AS [EnquiryNo], Enquiry.enqName AS [Customer]," & _
                                   " convert(varchar,Enquiry.enqNextFupDate,111) AS [NextFollowupDate], " & _
                                   " substring(convert(varchar,Enquiry.enqNextFupTime,108),1,5) AS [NextFollowupTime], " & _
                                   " Enquiry.enqNextFupRemarks AS [NextFollowupRemarks] FROM Enquiry WHERE Enquiry.enqStatus_syscID=0"

                End Select
                With lobj_CondBuilder
                    .BaseQuery = SQLQueryb
                    .Add("Enquiry.enqNextFupDate", clsConditionBuilder.ComparisionOperator.LessThanOrEqualTo, clsConditionBuilder.DataType.DateTime, Now.Date, Nothing, True)
                End With
                SQLQueryb = lobj_CondBuilder.GetQuery
                ' The first inner part keeps rows for employees listed in TeamEmployee under
                ' wl_TeamID and ends with UNION so the second part can be appended directly; UNION
                ' also drops rows that both parts return.
                SQLQueryb = SQLQueryb & " AND Enquiry.empID IN (SELECT empID FROM TeamEmployee WHERE TID =" & Me.wl_TeamID & ")" & _
                            " UNION "

                ' A fresh builder is created for the second part instead of reusing the one that
                ' already holds SQLQueryb and its date condition.
                lobj_CondBuilder = New clsConditionBuilder
                Select Case lg_Edition

                    Case 1, 2, 3, 6
                        SQLQueryc = " SELECT Enquiry.enqID AS [EnquiryNo], Enquiry.enqName AS [Customer]," & _
                                    " format(Enquiry.enqNextFupDate,'dd-MM-yyyy') AS [NextFollowupDate], " & _
                                    " format(Enquiry.enqNextFupTime,'HH:mm') AS [NextFollowupTime], " & _
                                    " Enquiry.enqNextFupRemarks AS [NextFollowupRemarks] FROM Enquiry " & _
                                    "WHERE Enquiry.enqStatus_syscID=0"

                    Case 4, 7
                        SQLQueryc = " SELECT Enquiry.enqID AS [EnquiryNo], Enquiry.enqName AS [Customer]," & _
                                    " convert(varchar,Enquiry.enqNextFupDate,111) AS [NextFollowupDate], " & _
                                    " substring(convert(varchar,Enquiry.enqNextFupTime,108),1,5) AS [NextFollowupTime], " & _
                                    " Enquiry.enqNextFupRemarks AS [NextFollowupRemarks] FROM Enquiry " & _
                                    "WHERE Enquiry.enqStatus_syscID=0"

                End Select
                With lobj_CondBuilder
                    .BaseQuery = SQLQueryc
                    .Add("Enquiry.enqNextFupDate", clsConditionBuilder.ComparisionOperator.LessThanOrEqualTo, clsConditionBuilder.DataType.DateTime, Now.Date, Nothing, True)
                End With
                SQLQueryc = lobj_CondBuilder.GetQuery
                ' The second inner part filters on empID from Team for the same ID, then closes
                ' the derived table as PendingFollowup and sorts the combined rows by EnquiryNo,
                ' the inner alias, because the ORDER BY belongs to the outer query.
                SQLQueryc = SQLQueryc & " AND Enquiry.empID IN (SELECT empID FROM Team WHERE TID  =" & Me.wl_TeamID & ")) AS PendingFollowup" & _
                            " ORDER BY EnquiryNo"
                ' Both parts are joined into SQLQuerya, so the fill below runs one text for either
                ' branch.
                SQLQuerya = SQLQueryb & SQLQueryc
            End If
            ' Results go into a DataTable created on each call, so a refill binds a new table
            ' instead of adding rows to the one bound before.
            clsDataStore.Access.FillStatement(SQLQuerya, dt_RetrievedData)


            ' An empty result unbinds the grid so no header-only table is shown, and the styling
            ' runs only when a source is bound, since it addresses columns that exist only after
            ' binding.
            If dt_RetrievedData.Rows.Count > 0 Then
                Me.grdEnquiry.DataSource = dt_RetrievedData
                wp_AddTableStylesToEnquiry()
            Else
                Me.grdEnquiry.DataSource = Nothing
            End If
            SQLQuerya = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

End Class
