' Lets a user browse enquiries by employee or by team, and drill into one enquiry. Picking a tree
' node sets exactly one of wl_EmpId or wl_TeamID and zeroes the other, then loads grdEnquiry.
' chkShowMoreDetail later reloads whichever ID is nonzero, choosing between open-only
' (enqStatus_syscID = 0) and all-status queries. A row click or key release in grdEnquiry stores
' the row's enqID in wl_enqID and runs wp_Clear, wp_Retrieve and wp_Fill in that order, while the
' search and show-all buttons refill the same grid. Every handler catches its own exceptions and
' shows them in an "EQMS" message box rather than passing them on.
Partial Public Class frmAdhocTeamEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' The node's Tag decides the mode. A numeric tag is an employee ID. Any other tag has its
    ''' first character dropped and the rest read as a team ID, so a one-character prefix followed
    ''' by 12 selects team 12. If the remainder is not numeric, neither ID changes and nothing
    ''' reloads.
    ''' </summary>
    Private Sub tvMyAdhocTeam_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvMyAdhocTeam.AfterSelect
        Try
            Cursor = Cursors.WaitCursor
            ' If the box was checked, this raises CheckedChanged while the previous IDs are still
            ' set, so the earlier selection reloads once before the new one. Each new selection
            ' starts in the open-only view.
            chkShowMoreDetail.Checked = False
            Try
                Dim TeamID As Object
                If IsNumeric(e.Node.Tag) Then
                    ' Zeroing wl_TeamID matters because chkShowMoreDetail_CheckedChanged reloads
                    ' for every nonzero ID. Leaving the old team ID set would make it load the
                    ' team view after the employee view.
                    wl_EmpId = e.Node.Tag
                    wl_TeamID = 0
                    wp_FillEmployeeName()
                    wp_FillData()
                Else
                    ' An empty tag makes Substring(1) throw, and a Nothing tag throws on ToString.
                    ' The inner Catch reports both cases.
                    TeamID = e.Node.Tag.ToString.Substring(1)
                    If IsNumeric(TeamID) Then
                        wl_TeamID = TeamID
                        wl_EmpId = 0
                        wp_FillTeamName()
                        wp_FillTeamData()
                    End If
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally

        End Try
        ' This sits after both Try blocks, so the wait cursor is cleared even when an error
        ' message was shown.
        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Column 0 is enqID in every query this file binds to grdEnquiry, so the ID read here is valid
    ''' whichever view filled the grid. wl_enqID is set first because wp_Clear, wp_Retrieve and
    ''' wp_Fill run afterwards and come after the assignment.
    ''' </summary>
    Private Sub grdEnquiry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEnquiry.CellClick
        Try
            ' With no rows, CurrentRow is Nothing and reading its Index would throw, so the
            ' handler returns early.
            If grdEnquiry.RowCount = 0 Then Return
            wl_enqID = CInt(grdEnquiry(0, grdEnquiry.CurrentRow.Index).Value)
            wp_Clear()
            wp_Retrieve()
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a filtered list for the selected employee through ClsConditionBuilder and passes the
    ''' finished SQL to wp_FillSearchData. Each non-empty text box adds a Contains condition with
    ''' single quotes doubled, so O'Neil is sent as O''Neil. Trim runs after the replace, so only
    ''' outer spaces are dropped.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim clsCondition As New ClsConditionBuilder

        Try
            Dim ls_sql As String = String.Empty
            ' This base query has no CusID and no Employee join, and it names the time column
            ' [Time]. Its column layout therefore differs from the wp_Fill* queries, though enqID
            ' is still column 0 for the row-click handlers.
            ls_sql = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time],enqName,enqContactPerson,enqAddress,enqmoblie,enqemail FROM Enquiry"
            clsCondition.BaseQuery = ls_sql

            ' The employee condition is always added. When a team is selected, wl_EmpId is 0, so
            ' the search matches enquiries with empid = 0.
            clsCondition.Add("empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpId, Nothing, True)

            If txtSName.Text <> "" Then
                clsCondition.Add("enqName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Trim(txtSName.Text.Replace("'", "''")), Nothing, True)
            End If

            If txtSContactPerson.Text <> "" Then
                clsCondition.Add("enqcontactperson", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Trim(txtSContactPerson.Text.Replace("'", "''")), Nothing, True)
            End If

            If txtSAddress.Text <> "" Then
                clsCondition.Add("enqAddress", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Trim(txtSAddress.Text.Replace("'", "''")), Nothing, True)
            End If

            If txtSTelephone.Text <> "" Then
                clsCondition.Add("enqTelephone", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Trim(txtSTelephone.Text.Replace("'", "''")), Nothing, True)
            End If

            If txtSMobileNo.Text <> "" Then
                clsCondition.Add("enqmoblie", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Trim(txtSMobileNo.Text.Replace("'", "''")), Nothing, True)
            End If

            If txtSEmail.Text <> "" Then
                clsCondition.Add("enqemail", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Trim(txtSEmail.Text.Replace("'", "''")), Nothing, True)
            End If

            If txtSWebsite.Text <> "" Then
                clsCondition.Add("enqWebsite", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Trim(txtSWebsite.Text.Replace("'", "''")), Nothing, True)
            End If

            ' SelectedValue is Nothing when no item is chosen, which skips this filter.
            ' btnShowAll_Click also resets both combos.
            If Not IsNothing(cboSCustomerType.SelectedValue) Then
                clsCondition.Add("enqCustType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSCustomerType.SelectedValue, Nothing, True)
            End If

            If Not IsNothing(cboSRegion.SelectedValue) Then
                clsCondition.Add("enqRegion_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSRegion.SelectedValue, Nothing, True)
            End If

            wp_FillSearchData(clsCondition.GetQuery())

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Lists every enquiry of wl_EmpId, whatever its status, newest first, using the search-style
    ''' column set plus empName. It then empties all search inputs. wp_AddTableStyles is not called
    ''' here, so the grid keeps whatever column settings the bound data produces.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            Dim ls_Sql As String = String.Empty
            ls_Sql = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time]," & _
            "enqName,employee.empName,enqContactPerson,enqAddress,enqmoblie,enqemail  FROM Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID WHERE Enquiry.empid =" & wl_EmpId & " Order by EnqId desc"
            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            txtSAddress.Text = ""
            txtSContactPerson.Text = ""
            txtSEmail.Text = ""
            txtSMobileNo.Text = ""
            txtSName.Text = ""
            txtSTelephone.Text = ""
            txtSWebsite.Text = ""

            ' The combos are reset only when they have items, and each ends with SelectedValue
            ' assigned -1.
            If cboSCustomerType.Items.Count > 0 Then
                cboSCustomerType.SelectedValue = 0
                cboSCustomerType.SelectedValue = -1
            End If
            If cboSRegion.Items.Count > 0 Then
                cboSRegion.SelectedValue = 0
                cboSRegion.SelectedValue = -1
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The check is on the attachment grid's row count, not on a selected row. Any attachment row
    ''' lets wp_ViewAttachFile run.
    ''' </summary>
    Private Sub btnViewFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewFile.Click
        Try
            If grdAttachment.Rows.Count > 0 Then
                wp_ViewAttachFile()
            Else
                MsgBox("Please select a record to view", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same row-count rule as btnViewFile_Click, applied to the link grid and
    ''' wp_ViewLinkfile.
    ''' </summary>
    Private Sub bntViewLinkfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntViewLinkfile.Click
        Try
            If grdFollowupLink.Rows.Count > 0 Then
                wp_ViewLinkfile()
            Else
                MsgBox("Please select a record to view", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as the view-file button, but with no prompt when the grid is empty.
    ''' </summary>
    Private Sub grdAttachment_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAttachment.DoubleClick
        Try
            If grdAttachment.Rows.Count > 0 Then
                wp_ViewAttachFile()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as the view-link button, but with no prompt when the grid is empty.
    ''' </summary>
    Private Sub grdFollowupLink_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdFollowupLink.DoubleClick
        Try
            If grdFollowupLink.Rows.Count > 0 Then
                wp_ViewLinkfile()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current selection, using the all-status query when checked and the open-only
    ''' query when unchecked. The two blocks are independent. If both IDs were nonzero both would
    ''' run, and the team data would be bound last.
    ''' </summary>
    Private Sub chkShowMoreDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowMoreDetail.CheckedChanged
        Try
            If wl_EmpId <> 0 Then

                wp_FillEmployeeName()
                If chkShowMoreDetail.Checked Then
                    wp_FillAllData()
                Else
                    wp_FillData()
                End If
            End If

            If wl_TeamID <> 0 Then
                wp_FillTeamName()
                If chkShowMoreDetail.Checked Then
                    wp_FillTeamAllData()
                Else
                    wp_FillTeamData()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Repeats the CellClick logic so moving through rows with the keyboard keeps the details in
    ''' step. Any key release reloads the current row, even when the row did not change.
    ''' </summary>
    Private Sub grdEnquiry_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdEnquiry.KeyUp
        Try
            If grdEnquiry.RowCount = 0 Then Return
            wl_enqID = CInt(grdEnquiry(0, grdEnquiry.CurrentRow.Index).Value)
            wp_Clear()
            wp_Retrieve()
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Shares lblEmpName with wp_FillTeamName. The label shows whichever name was loaded last.
    ''' </summary>
    Private Sub wp_FillEmployeeName()

        Try
            Dim ls_Sql As String
            Dim ls_empName As String
            ' The ID is joined straight into the SQL text. This works because wl_EmpId only ever
            ' receives a numeric-checked tag or 0.
            ls_Sql = "SELECT empName FROM Employee WHERE empID =" & wl_EmpId
            ls_empName = clsDataStore.Access.GetSingleValue(ls_Sql)
            lblEmpName.Text = "Employee : " & ls_empName

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Private Sub wp_FillTeamName()
        Try
            Dim ls_Sql As String
            Dim ls_teamName As String
            ' wl_TeamID is set only after the IsNumeric check in the tree handler, so the
            ' concatenated value is numeric.
            ls_Sql = "SELECT tName FROM Team WHERE tID =" & wl_TeamID
            ls_teamName = clsDataStore.Access.GetSingleValue(ls_Sql)
            lblEmpName.Text = "Team : " & ls_teamName

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Open-only view for one employee. The rows have enqStatus_syscID = 0 and are sorted newest
    ''' enqID first. wp_Clear runs before the grid is rebound.
    ''' </summary>
    Private Sub wp_FillData()
        Try

            wp_Clear()
            Dim ls_Sql As String = String.Empty

            ' The column order enqID, enqDate, enqtime, CusID, enqName, empName, contact, address,
            ' mobile, email is the same in all four wp_Fill* queries and in the empty query of
            ' wp_GiveHeaderName. That shared order lets one wp_AddTableStyles serve them all.
            ls_Sql = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime" & _
                        ",CusID,enqName, Employee.empName,enqContactPerson,enqAddress,enqmoblie,enqemail  FROM Enquiry " & _
                        " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                        " WHERE Enquiry.empID =" & wl_EmpId & " AND Enquiry.enqStatus_syscID=0 Order by EnqID desc"
            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            ' Called after binding because the grid's columns exist only once DataSource is set.
            wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same as wp_FillData but without the status filter, so closed enquiries appear too. This is
    ''' the view behind chkShowMoreDetail.
    ''' </summary>
    Private Sub wp_FillAllData()
        Try

            wp_Clear()
            Dim ls_Sql As String = String.Empty

            ls_Sql = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime" & _
                        ",CusID, enqName,Employee.empName,enqContactPerson,enqAddress,enqmoblie,enqemail  FROM Enquiry " & _
                        " LEFT JOIN Employee ON Enquiry.empID = Employee.empID " & _
                        "WHERE Enquiry.empID =" & wl_EmpId & " Order by EnqID desc"
            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Open-only enquiries for a team. The result combines enquiries of employees listed in
    ''' TeamEmployee for the team with enquiries of the empID held on the Team row. The ORDER BY is
    ''' applied outside the derived table A.
    ''' </summary>
    Private Sub wp_FillTeamData()
        Try
            wp_Clear()
            Dim ls_Sql As String = String.Empty

            ' UNION ALL keeps duplicates. If an employee appears in both TeamEmployee and Team for
            ' this team, each of their enquiries is listed twice.
            ls_Sql = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime" & _
                        ",CusID,enqName, empName,enqContactPerson,enqAddress,enqmoblie,enqemail  FROM ( " & _
                        "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime" & _
                        ",CusID,enqName, empName,enqContactPerson,enqAddress,enqmoblie,enqemail  FROM Enquiry " & _
                        " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                        "WHERE Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ") AND Enquiry.enqStatus_syscID = 0 UNION ALL " & _
                        " SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime" & _
                        ",CusID,enqName, empName,enqContactPerson,enqAddress,enqmoblie,enqemail  FROM Enquiry  LEFT JOIN Employee ON Enquiry.empID = Employee.empID WHERE Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")" & _
                        " AND Enquiry.enqStatus_syscID = 0) As A " & _
                        "ORDER BY EnqId desc"


            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The team version of wp_FillAllData. It uses the same two-part union as wp_FillTeamData, but
    ''' with no enqStatus_syscID filter in either part.
    ''' </summary>
    Private Sub wp_FillTeamAllData()
        Try
            wp_Clear()
            Dim ls_Sql As String = String.Empty

            ls_Sql = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime" & _
                        ",CusID,enqName, empName,enqContactPerson,enqAddress,enqmoblie,enqemail  FROM ( " & _
                        "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime" & _
                        ",CusID,enqName, empName,enqContactPerson,enqAddress,enqmoblie,enqemail  FROM Enquiry " & _
                        " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                        "WHERE Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ") UNION ALL " & _
                        " SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime" & _
                        ",CusID,enqName, empName,enqContactPerson,enqAddress,enqmoblie,enqemail  FROM Enquiry  LEFT JOIN Employee ON Employee.empID = Enquiry.empID WHERE Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")" & _
                        ") AS A ORDER BY EnqId desc"

            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Relies on grdProductDetails having at least four columns in product, quantity, rate, amount
    ''' order. The numeric columns are right-aligned. It is called right after dt_ProductDetail is
    ''' bound.
    ''' </summary>
    Private Sub wp_AddTableStylesToProduct()
        Try
            With grdProductDetails
                .Columns(0).HeaderText = "Product Name"
                .Columns(0).ReadOnly = True
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).Width = 100
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Quantity"
                .Columns(1).ReadOnly = True
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).Width = 50
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(2).HeaderText = "Rate"
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 50
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(3).HeaderText = "Amount"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 100
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Binds each detail grid to a result shaped by a query whose WHERE 1 &lt;&gt; 1 returns no
    ''' rows. The grids get their column headers, taken from the AS aliases, before any enquiry is
    ''' chosen. The follow-up grid is the exception: it is filled for the current wl_enqID.
    ''' </summary>
    Private Sub wp_GiveHeaderName()
        Try

            Dim ls_Sql As String
            ls_Sql = "SELECT eaFileName as [File Name],eaDate as [Date],eaRemarks as [Remarks] FROM EnquiryAttachment WHERE 1 <> 1"
            ' Fills the form-level table dt_FollowUpAttachment, and the grid is bound to that
            ' table itself. The same pattern is used for dt_FollowupLink, dt_ProductDetail,
            ' dt_OrderProductDetail, odt_Quotation and odt_ReAssign.
            clsDataStore.Access.FillStatement(ls_Sql, dt_FollowUpAttachment)
            grdAttachment.DataSource = dt_FollowUpAttachment
            ls_Sql = "SELECT elDate as [File Date],elFilePath as [File Path],elFileName as [File Name],elRemarks as [Remarks] FROM EnquiryLink WHERE 1 <> 1"
            clsDataStore.Access.FillStatement(ls_Sql, dt_FollowupLink)
            grdFollowupLink.DataSource = dt_FollowupLink

            ls_Sql = "SELECT Product.prodName AS [Product Name], EnquiryProduct.epQuantity AS [Quantity], " & _
                     " EnquiryProduct.epRate AS [Rate], EnquiryProduct.epAmount AS [Amount] FROM Product INNER JOIN EnquiryProduct " & _
                     "ON Product.prodID = EnquiryProduct.prodID WHERE 1 <> 1"
            clsDataStore.Access.FillStatement(ls_Sql, dt_ProductDetail)
            grdProductDetails.DataSource = dt_ProductDetail
            wp_AddTableStylesToProduct()

            ls_Sql = "SELECT Product.prodName AS [Product Name], OrderProduct.opQuantity AS [Quantity], " & _
                     " OrderProduct.opRate AS [Rate], OrderProduct.opAmount AS [Amount] FROM Product INNER JOIN OrderProduct " & _
                     "ON Product.prodID = OrderProduct.prodID WHERE 1 <> 1"
            clsDataStore.Access.FillStatement(ls_Sql, dt_OrderProductDetail)
            grdOrderProduct.DataSource = dt_OrderProductDetail

            ls_Sql = String.Empty
            ' Gives grdEnquiry the same column layout as the wp_Fill* queries, so
            ' wp_AddTableStyles can style it before any employee or team is picked.
            ls_Sql = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime" & _
                        ",CusID,enqName,employee.empName,enqContactPerson,enqAddress,enqmoblie,enqemail  FROM Enquiry" & _
                        " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                        "WHERE 1 <> 1 Order by EnqID desc"

            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            wp_AddTableStyles()

            ls_Sql = String.Empty

            ' Unlike the other queries here, this one has no 1 <> 1. It returns the real
            ' follow-ups for wl_enqID, with the type name taken from usrChild and the employee
            ' name from Employee, both through left joins.
            ls_Sql = "SELECT Followup.fupDate AS [Date]," & _
                     ClsFieldParser.FormatTimeField("Followup.fupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time], usrChild.usrcName AS [Type], " & _
                     "Followup.fupRemarks AS [Remarks], Followup.fupNextDate AS [Next Date]," & _
                     ClsFieldParser.FormatTimeField("Followup.fupNextTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Next Time], " & _
                     " Followup.fupNextRemarks AS [Next Remarks],Employee.empName AS [Employee] FROM (Followup LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID)" & _
                     " LEFT JOIN Employee ON Followup.empID = Employee.empID " & _
                     " WHERE enqID = " & wl_enqID
            grdFollowUp.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            ' Follow-up styling is applied only after the grid is bound, because it needs the
            ' columns produced by the query above.
            wp_AddTblStyleFollowup()

            ls_Sql = "SELECT QuotationHeader.qhID AS [Quotation No],QuotationHeader.qhDate AS [Date], QuotationHeader.qhNetAmount AS [Amount] " & _
                    "FROM QuotationHeader WHERE 1 <> 1 "
            clsDataStore.Access.FillStatement(ls_Sql, odt_Quotation)
            grdQuotation.DataSource = odt_Quotation

            ' The Employee table is joined twice, under aliases E1 and E2, so both the From and To
            ' employee names of a reassignment appear in one row.
            ls_Sql = "SELECT enqID AS [Enquiry No],erhDate AS [Date],E1.empName AS [From],E2.empName AS [To] FROM (EnquiryReassignHistory" & _
                    " LEFT JOIN Employee AS E1 ON EnquiryReassignHistory.empID_From = E1.empID) LEFT JOIN Employee AS E2 ON EnquiryReassignHistory.empID_To = E2.empID WHERE 1 <> 1"
            clsDataStore.Access.FillStatement(ls_Sql, odt_ReAssign)
            grdReAssign.DataSource = odt_ReAssign

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
