''' <summary>
''' Lists enquiries whose status id is 0 in a grid and lets the user open the update form for the
''' selected row. The module number placed in LoadClosure before the form is shown decides the whole
''' scope: 39 shows only the logged-in employee's enquiries, 11 shows all of them, and 46 shows the
''' employee's own enquiries plus those of employees in teams the employee heads. Load checks
''' rights, fills the grid, then styles its columns, so the column set must exist before styling.
''' Each search, show-all or update resets the remembered selection to "0", and the update button
''' reads that value to decide whether a row was chosen. The ITransaction members are mostly empty;
''' only wp_Fill and wp_Clear do work.
''' </summary>
Public Class frmEnquiryStatus
    Implements ITransaction
    'wp ..... private procedure
    'wf ..... private function
    'pp ..... public procedures
    'pf ..... public functions

#Region "Declarations..."
    ''' <summary>
    ''' Enquiry number of the clicked row, kept as text. Each refresh or search resets it to "0",
    ''' which btnUpadate_Click treats as "no row selected", so the user must click a row again after
    ''' every reload.
    ''' </summary>
    Private wl_enqID As String
    ''' <summary>
    ''' The three rights flags start as False and are set only by wf_CheckModuleRights in
    ''' wp_CheckRightsOnLoad; the button-enable logic reads them afterwards.
    ''' </summary>
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean
    'To load the form from closure
    Private wl_ModID As Long
    Public Property LoadClosure() As Long
        Get
            LoadClosure = wl_ModID
        End Get
        Set(ByVal vNewValue As Long)
            wl_ModID = vNewValue
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Sets headers, widths and alignment by column position, so it relies on the SELECT order used
    ''' in wp_Fill: 0 enqID, 1 enqDate, 2 formatted time, 3 enqName, 4 empName, 5 address, 6
    ''' telephone, 7 email, 8 customer type name. It only works after the grid has a data source,
    ''' because the columns are generated from it.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdOpenEnquiry
                .Columns(0).HeaderText = "EnquiryNo"
                .Columns(0).Width = 70
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).HeaderText = "EnquiryDate"
                .Columns(1).Width = 90
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Editions 1, 2 and 6 hide the time column; every other edition shows it as
                ' EnquiryTime.
                Select Case lg_Edition
                    Case 1, 2, 6
                        .Columns(2).Visible = False

                    Case Else
                        .Columns(2).HeaderText = "EnquiryTime"
                        .Columns(2).Width = 110
                        .Columns(2).ReadOnly = True
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select
                .Columns(3).HeaderText = "Customer"
                .Columns(3).Width = 110
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' The employee column only means something when other people's enquiries are
                ' listed, so it is shown for modules 11 and 46 and hidden for 39, where every row
                ' belongs to the current employee.
                Select Case wl_ModID
                    Case 11, 46
                        .Columns(4).HeaderText = "Employee"
                        .Columns(4).Width = 110
                        .Columns(4).ReadOnly = True
                        .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case Else
                        .Columns(4).Visible = False
                End Select

                .Columns(5).HeaderText = "Address"
                .Columns(5).Width = 110
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(6).HeaderText = "TelephoneNo"
                .Columns(6).Width = 100
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(7).HeaderText = "EmailId"
                .Columns(7).Width = 100
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Editions 1 and 6 hide the customer type column; note that edition 2 hides the
                ' time column but still shows this one.
                Select Case lg_Edition
                    Case 1, 6
                        .Columns(8).Visible = False


                    Case Else
                        .Columns(8).HeaderText = "CustomerType"
                        .Columns(8).Width = 100
                        .Columns(8).ReadOnly = True
                        .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                End Select

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
    ''' <summary>
    ''' Sets the window title and the update button state from the rights of the current module. A
    ''' profile id of -1 skips all checks, so the button and title keep their designer state.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If ObjectForm.gl_ProfileID <> -1 Then



                'check role
                Select Case wl_ModID
                    Case 39
                        wf_CheckModuleRights(39, bw_Add, bw_Modify, bw_Delete)
                        Me.Text = "My Enquiry Closure"
                    Case 11
                        wf_CheckModuleRights(11, bw_Add, bw_Modify, bw_Delete)
                        Me.Text = "Organization Enquiry Closure"
                        ' The suffix is appended to the existing label text, so each call adds
                        ' another copy; wp_Clear calls this again.
                        Me.lblQuoDet.Text = Me.lblQuoDet.Text + " (Organization)"
                    Case 46
                        wf_CheckModuleRights(46, bw_Add, bw_Modify, bw_Delete)
                        Me.Text = "Team Enquiry Closure"
                        Me.lblQuoDet.Text = Me.lblQuoDet.Text + " (Team)"
                End Select

                ' Taken together, the two If blocks leave the button enabled exactly when bw_Add
                ' is True: the second block only acts when both flags agree, which repeats what
                ' the first block already did. For example, Add False and Modify True leaves it
                ' disabled.
                If bw_Add = False Then
                    btnUpadate.Enabled = False
                ElseIf bw_Add = True Then
                    btnUpadate.Enabled = True
                End If
                If bw_Modify = False And bw_Add = False Then
                    btnUpadate.Enabled = False

                ElseIf bw_Modify = True And bw_Add = True Then
                    btnUpadate.Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Runs on every cell click and overrides the load-time state: after a row is clicked, the
    ''' button follows the modify right instead of the add right. Profile -1 again skips the check.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If ObjectForm.gl_ProfileID <> -1 Then
                If bw_Modify = True Then
                    btnUpadate.Enabled = True
                ElseIf bw_Modify = False Then
                    btnUpadate.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' The parameter is untyped, so CStr converts it before it reaches the data store. The caller
    ''' passes a complete statement including ORDER BY.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)
        Dim dsGData As DataTable
        Try

            dsGData = clsDataStore.Access.FillStatement(CStr(ls_SQL))
            grdOpenEnquiry.DataSource = dsGData
            ' Clearing the selection means no row looks chosen after a refresh, which matches
            ' wl_enqID being reset by the callers.
            grdOpenEnquiry.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Paints the form, tool strip and the three search box areas with the shared gc_BackColor,
    ''' using white as the second colour of each gradient.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try

            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor

            SearchBox.HeaderCollapsedAppearance.BackColor = gc_BackColor
            SearchBox.HeaderCollapsedAppearance.BackColor2 = Color.White

            SearchBox.HeaderExpandedAppearance.BackColor = gc_BackColor
            SearchBox.HeaderExpandedAppearance.BackColor2 = Color.White

            SearchBox.ContentAreaAppearance.BackColor = gc_BackColor
            SearchBox.ContentAreaAppearance.BackColor2 = Color.White

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Only module 39 changes the layout: the employee search box is hidden, since the list already
    ''' belongs to one employee, and the customer controls and buttons move up to fill the gap.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            Select Case wl_ModID
                Case 39
                    txtSEmployee.Visible = False
                    lblEmployeeName.Visible = False
                    lblCustomerName.Location = New Point(8, 39)
                    txtSCustomer.Location = New Point(88, 36)
                    btnSearchEC.Location = New Point(88, 75)
                    btnSearchAllEC.Location = New Point(187, 75)
                    ' Shrinks the expanded search group to fit the one remaining field plus the
                    ' buttons.
                    uegbEC.ExpandedSize = New Size(306, 139)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#Region "ITransaction interface procedure"
    ''' <summary>
    ''' No value is assigned, so it returns False, the Boolean default.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    ''' <summary>
    ''' Reapplies the rights-based title and button state; note that lblQuoDet gets its suffix again
    ''' each time.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    ''' <summary>
    ''' Loads the full list for the current module; the form load, the search-all button and the
    ''' return from the update form all use it. Each branch selects the same nine columns in the
    ''' same order that wp_AddTableStyles styles by position.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_Str As String = ""
        Try
            Select Case wl_ModID
                ' Own enquiries only: rows whose empID equals the logged-in employee id, newest
                ' enquiry number first.
                Case 39

                    ls_Str = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName,  Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  FROM (Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE Enquiry.enqStatus_syscID = 0 AND Enquiry.Empid=" & ObjectForm.gl_EmpID & " ORDER BY Enquiry.enqID desc"
                ' All enquiries with status 0, no employee filter.
                Case 11

                    ls_Str = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName,  Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  FROM (Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE Enquiry.enqStatus_syscID = 0 " & _
                            " ORDER BY Enquiry.enqID desc"
                ' Two halves joined by UNION ALL: enquiries by employees in teams whose Team.empID
                ' is the current employee, and the current employee's own enquiries.
                Case 46

                    ' The first half is grouped by every selected column because an employee in
                    ' several matching teams would otherwise produce one joined row per team;
                    ' grouping collapses those copies. The ORDER BY at the end sorts the combined
                    ' result.
                    ls_Str = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName,  Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  FROM (((Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID) LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID)  LEFT JOIN Team ON Team.tID = TeamEmployee.tID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                       "WHERE Enquiry.enqStatus_syscID = 0 AND Team.empID = " & ObjectForm.gl_EmpID & _
                       " GROUP BY Enquiry.enqID, Enquiry.enqDate,Enquiry.enqTime,Enquiry.enqName, Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  UNION ALL  SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName,  Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  FROM (Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID" & _
                       " WHERE Enquiry.enqStatus_syscID = 0 AND Enquiry.empID = " & ObjectForm.gl_EmpID & _
                       " ORDER BY Enquiry.enqID DESC"
            End Select

            ' The employee id is concatenated into the SQL as a number. If ls_Str is empty because
            ' the module number matched no case, the empty string is passed to FillStatement as it
            ' is.
            grdOpenEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_Str)
            grdOpenEnquiry.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ls_Str = Nothing
        End Try
    End Sub


    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub
#End Region
    ''' <summary>
    ''' Order matters: rights first so the title and button are ready, then the fill so the grid has
    ''' columns, then column styling, then the layout change for module 39. The Finally restores the
    ''' arrow cursor even when a step throws.
    ''' </summary>
    Private Sub frmEnquiryStatus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            Me.Cursor = Cursors.WaitCursor
            wp_CheckRightsOnLoad()
            wp_Fill()
            ' Must follow wp_Fill; before the grid is bound, Columns(0) to Columns(8) do not exist
            ' and the Try block would report the error.
            wp_AddTableStyles()
            wp_SetControlEdition()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Records the clicked enquiry and shows its customer name. Rights are rechecked before the
    ''' row-count test, so clicking an empty grid still updates the button.
    ''' </summary>
    Private Sub grdOpenEnquiry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdOpenEnquiry.CellClick
        Try
            wp_CheckRightsOnGridClick()
            If grdOpenEnquiry.RowCount = 0 Then
                Exit Sub
            End If
            ' Column 0 is enqID; the integer is stored as text in wl_enqID. CurrentRow is read
            ' rather than e.RowIndex, so the row the grid regards as current is the one used.
            wl_enqID = CInt(grdOpenEnquiry.Item(0, grdOpenEnquiry.CurrentRow.Index).Value)
            ' Column 3 holds enqName, the customer name.
            Me.lblDisplay.Text = CStr(grdOpenEnquiry.Item(3, grdOpenEnquiry.CurrentRow.Index).Value)
            ' Names longer than 20 characters are cut to 15 plus "...", so a 25-character name
            ' shows as 18 characters.
            If lblDisplay.Text.Length > 20 Then
                lblDisplay.Text = Mid(lblDisplay.Text, 1, 15)
                lblDisplay.Text = lblDisplay.Text + "..."
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the update form modally for the selected enquiry, then reloads the list, since an
    ''' updated enquiry may no longer match the status filter.
    ''' </summary>
    Private Sub btnUpadate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpadate.Click
        Try
            ' Nothing compared with a Double means 0, so the reset value "0" counts as no
            ' selection and the message is shown.
            If IsNothing(wl_enqID) = True Or CDbl(wl_enqID) = Nothing Then
                MsgBox(" Please select an Enquiry ! ", MsgBoxStyle.Exclamation, "EQMS")
                Exit Sub
            End If
            'Call the update enquiry form for updating the Enquiry status
            Dim frmUE As frmUpdateEnquiry
            frmUE = New frmUpdateEnquiry
            ' The id passed on is read again from the current grid row, not from wl_enqID.
            frmUE.StaticID = CInt(grdOpenEnquiry.Item(0, grdOpenEnquiry.CurrentRow.Index).Value)
            frmUE.ShowDialog()
            ' Disposed right after ShowDialog returns, since a modal form is hidden rather than
            ' disposed when it closes.
            frmUE.Dispose()
            wp_Fill()
            ' After the reload, the old selection is cleared so the next click on Update requires
            ' picking a row again.
            wl_enqID = CStr(0)
            Me.lblDisplay.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the selection and sets the shared ObjectForm reference to Nothing as the form closes.
    ''' </summary>
    Private Sub frmEnquiryStatus_closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            wl_enqID = Nothing
            ObjectForm.ObjFrmEnquiryStatus = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Filters by enquiry number and customer name inside the current module scope. Input errors
    ''' are shown through errProvider and stop the search; the Finally still restores the cursor.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim ls_Sql As String = ""
        Dim lO_QO As New ClsConditionBuilder
        Try

            Me.Cursor = Cursors.WaitCursor
            Select Case wl_ModID
                Case 39

                    ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ",Enquiry.enqName,  Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  FROM (Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE Enquiry.enqStatus_syscID = 0 AND Enquiry.Empid=" & ObjectForm.gl_EmpID
                Case 11

                    ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ",Enquiry.enqName,Employee.empName,  Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  FROM (Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE Enquiry.enqStatus_syscID = 0 "
                Case 46

                    ' The literal " UNION ALL  ", with two trailing spaces, is matched later by
                    ' Replace to insert the filter into the first half, so this spacing must stay
                    ' exactly the same.
                    ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName,  Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  FROM (((Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID) LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID)  LEFT JOIN Team ON Team.tID = TeamEmployee.tID " & _
                     "WHERE Enquiry.enqStatus_syscID = 0 AND Team.empID = " & ObjectForm.gl_EmpID & " UNION ALL  " & _
                      "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName,  Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  FROM (Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID" & _
                      " WHERE Enquiry.enqStatus_syscID = 0 AND Enquiry.empID = " & ObjectForm.gl_EmpID & ""

            End Select
            ' For module 46 the builder gets no base query, so GetQuery returns only the
            ' conditions; for other modules GetQuery's result is used as the whole statement and
            ' must contain the base query.
            If wl_ModID = 46 Then
                lO_QO.BaseQuery = ""
            Else
                lO_QO.BaseQuery = ls_Sql
            End If

            ' Quotes are doubled before the blank test. A non-numeric enquiry number is ignored
            ' silently and its error indicator is cleared instead of reported.
            If (Trim(txtSEnquiryNo.Text.Replace("'", "''")) <> "") And (IsNumeric(txtSEnquiryNo.Text)) Then
                ' HasSpecialChr rejects the characters listed in the message; the search stops
                ' here and the grid keeps its previous rows.
                If HasSpecialChr(txtSEnquiryNo.Text) Then
                    errProvider.SetError(txtSEnquiryNo, "A search string cannot contain any of the following characters:" & ControlChars.NewLine & "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(txtSEnquiryNo, "")
                    lO_QO.Add("enqid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, txtSEnquiryNo.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                errProvider.SetError(txtSEnquiryNo, "")
            End If


            If txtSName.Text <> "" Then
                If HasSpecialChr(txtSName.Text) Then
                    errProvider.SetError(txtSName, "A search string cannot contain any of the following characters:" & ControlChars.NewLine & "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(txtSName, "")
                    ' Single quotes are doubled before the text reaches the builder, so a name
                    ' such as O'Neil stays inside its SQL literal.
                    lO_QO.Add("enqname", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSName.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                errProvider.SetError(txtSName, "")
            End If
            ' Example: if GetQuery returns a condition C, the statement becomes first half + " AND
            ' C UNION ALL " + second half + " AND C ORDER BY ...", so both halves are filtered.
            ' With no condition, ls_Cond stays empty and the halves are unchanged.
            If wl_ModID = 46 Then
                Dim ls_Cond As String = lO_QO.GetQuery()
                If ls_Cond <> "" Then ls_Cond = " AND " & ls_Cond
                wp_FillSearchData(ls_Sql.Replace(" UNION ALL  ", ls_Cond & " UNION ALL  ") & ls_Cond & " ORDER BY Enquiry.enqID desc")
            Else
                wp_FillSearchData(lO_QO.GetQuery() & " ORDER BY Enquiry.enqID desc")
            End If
            ' Any search result clears the selection, matching the ClearSelection done in
            ' wp_FillSearchData.
            wl_enqID = CStr(0)
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ls_Sql = Nothing
            lO_QO = Nothing
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the full module list without filters and resets the selection and the displayed
    ''' customer name. Unlike wp_Fill, the module 39 query here leaves out Employee.empName, so the
    ''' columns after enqName move one place left.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Dim ls_Sql As String = ""
        Try
            Me.Cursor = Cursors.WaitCursor
            Select Case wl_ModID
                Case 39
                    ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName,  Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  FROM (Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE Enquiry.enqStatus_syscID = 0 AND Enquiry.Empid = " & ObjectForm.gl_EmpID & " ORDER BY Enquiry.enqID DESC"
                Case 11
                    ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName,  Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  FROM (Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE Enquiry.enqStatus_syscID = 0  ORDER BY Enquiry.enqID DESC"

                Case 46
                    ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName,  Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  FROM (((Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID)  LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID)  LEFT JOIN Team ON Team.tID = TeamEmployee.tID " & _
                     "WHERE Enquiry.enqStatus_syscID = 0 AND Team.empID = " & ObjectForm.gl_EmpID & _
                     " GROUP BY Enquiry.enqID, Enquiry.enqDate,Enquiry.enqTime,Enquiry.enqName, Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  UNION ALL  " & _
                      "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName,  Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  FROM (Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID" & _
                      " WHERE Enquiry.enqStatus_syscID = 0 AND Enquiry.empID = " & ObjectForm.gl_EmpID & " ORDER BY Enquiry.enqID DESC"
            End Select
            ' If the module number matched no case, ls_Sql is an empty string when it is passed
            ' here.
            grdOpenEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            grdOpenEnquiry.ClearSelection()
            wl_enqID = CStr(0)
            Me.lblDisplay.Text = ""
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    'Close the Enquiry status screen
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Search for the closure panel, with filters on enquiry number, customer name and employee
    ''' name. Module 46 builds its own union, because the builder cannot place conditions inside
    ''' both halves.
    ''' </summary>
    Private Sub btnSearchEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchEC.Click
        Dim lo_Query As New ClsConditionBuilder
        Dim ls_Sql As String = ""
        Dim ls_who_sql As String = ""
        Try
            Me.Cursor = Cursors.WaitCursor
            Select Case wl_ModID
                Case 39
                    ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " ,Enquiry.enqName,Employee.empName,  Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  FROM (Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE Enquiry.enqStatus_syscID = 0 AND Enquiry.Empid = " & ObjectForm.gl_EmpID & " "
                Case 11
                    ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ",Enquiry.enqName,Employee.empName,  Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  FROM (Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE Enquiry.enqStatus_syscID = 0 "
                Case 46
                    ' Left empty for module 46; the full statement is built after the conditions
                    ' are known.
                    ls_Sql = ""


            End Select
            ' For module 46 the base query is empty, so GetQuery returns only the conditions,
            ' which are then inserted after each WHERE clause.
            lo_Query.BaseQuery = ls_Sql
            If (Trim(txtSEnqNo.Text.Replace("'", "''")) <> "") And (IsNumeric(txtSEnqNo.Text)) Then
                If HasSpecialChr(txtSEnqNo.Text) Then
                    errProvider.SetError(txtSEnqNo, "A search string cannot contain any of the following characters:" & ControlChars.NewLine & "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(txtSEnqNo, "")
                    lo_Query.Add("enqid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, txtSEnqNo.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                errProvider.SetError(txtSEnqNo, "")
            End If

            If txtSCustomer.Text <> "" Then
                If HasSpecialChr(txtSCustomer.Text) Then
                    errProvider.SetError(txtSCustomer, "A search string cannot contain any of the following characters:" & ControlChars.NewLine & "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(txtSCustomer, "")
                    lo_Query.Add("enqname", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSCustomer.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                errProvider.SetError(txtSCustomer, "")
            End If

            If txtSEmployee.Text <> "" Then
                If HasSpecialChr(txtSEmployee.Text) Then
                    errProvider.SetError(txtSEmployee, "A search string cannot contain any of the following characters:" & ControlChars.NewLine & "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(txtSEmployee, "")
                    ' The employee field is hidden for module 39, so its text normally stays blank
                    ' there and adds no condition.
                    lo_Query.Add("empName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSEmployee.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                errProvider.SetError(txtSEmployee, "")
            End If
            ' ls_who_sql holds only the joined conditions, because the base query is empty for
            ' module 46.
            If wl_ModID = 46 Then
                ls_who_sql = lo_Query.GetQuery()
                ' With no filters, the team union is built without any extra AND, so an empty
                ' condition never produces a dangling "AND".
                If ls_who_sql = "" Then

                    ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName,  Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  FROM (((Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID) LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID)  LEFT JOIN Team ON Team.tID = TeamEmployee.tID " & _
                         "WHERE Enquiry.enqStatus_syscID = 0 AND Team.empID = " & ObjectForm.gl_EmpID & _
                          " GROUP BY Enquiry.enqID, Enquiry.enqDate,Enquiry.enqTime,Enquiry.enqName, Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName " & _
                          " UNION ALL  " & _
                          "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName,  Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  FROM (Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID" & _
                          " WHERE Enquiry.enqStatus_syscID = 0 AND Enquiry.empID = " & ObjectForm.gl_EmpID & ""
                Else
                    ' The same conditions are appended to both WHERE clauses, so team enquiries
                    ' and own enquiries are filtered alike.
                    ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName,  Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  FROM (((Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID) LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID)  LEFT JOIN Team ON Team.tID = TeamEmployee.tID " & _
                       "WHERE Enquiry.enqStatus_syscID = 0 AND Team.empID = " & ObjectForm.gl_EmpID & " AND " & ls_who_sql & _
                       " GROUP BY Enquiry.enqID, Enquiry.enqDate,Enquiry.enqTime,Enquiry.enqName, Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName " & _
                       " UNION ALL  " & _
                      "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName,  Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  FROM (Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID" & _
                     " WHERE Enquiry.enqStatus_syscID = 0 AND Enquiry.empID = " & ObjectForm.gl_EmpID & " AND " & ls_who_sql & ""
                End If
                ' This GROUP BY applies to the second half of the union, so it also gets grouped;
                ' the ORDER BY then sorts the combined rows.
                ls_Sql = ls_Sql & " GROUP BY Enquiry.enqID, Enquiry.enqDate,Enquiry.enqTime,Enquiry.enqName, Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName  ORDER BY Enquiry.enqID DESC"
                wp_FillSearchData(ls_Sql)
            Else
                ' For modules 39 and 11, GetQuery's output is used as the full statement, so it
                ' carries the base query and the added conditions.
                ls_Sql = lo_Query.GetQuery()
                wp_FillSearchData(ls_Sql & " ORDER BY Enquiry.enqID desc")

            End If
            ' Clears the selection and the customer label after every search, as the other list
            ' reloads do.
            wl_enqID = CStr(0)
            Me.lblDisplay.Text = ""
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ls_Sql = Nothing
            lo_Query = Nothing
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Restores the full module list through wp_Fill and clears the selection and the customer
    ''' label.
    ''' </summary>
    Private Sub btnSearchAllEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchAllEC.Click
        Try
            wp_Fill()
            wl_enqID = CStr(0)
            Me.lblDisplay.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


End Class
