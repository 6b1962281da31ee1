''' <summary>
''' Maintains teams, each with a name, an owner employee, a creation date, remarks, an active flag
''' and a list of member employees, through a search grid, an edit panel and a member grid. Clicking
''' a grdTeam row runs wp_Clear and then wp_Retrieve, which load the team into the controls and its
''' members into odt_TeamMembers. btnSave runs wf_Isvalid and then wp_Add when wl_TeamID is 0, or
''' wp_Edit otherwise, each inside one database transaction. Member removals only flag rows as
''' IsDeleted; wp_Edit turns those flags into DELETE statements. Toolbar buttons are enabled from
''' the profile's module rights, loaded once and then adjusted when a grid row is clicked.
''' </summary>
Public Class frmTeam
    Implements ITransaction
    ''' <summary>
    ''' Working copy of the members of the team being edited, with the schema set up in
    ''' wp_DataTable. FrmTeamMember receives this same table, and wp_Add and wp_Edit write it to
    ''' TeamEmployee.
    ''' </summary>
    Private odt_TeamMembers As DataTable
    ''' <summary>
    ''' A value of 0 means no stored team is loaded, so a save inserts; wp_Retrieve and wp_Add set
    ''' it to a real tID, so a later save updates.
    ''' </summary>
    Private wl_TeamID As Long
    ''' <summary>
    ''' Rights flags filled by wp_CheckRightsOnLoad and read again by wp_CheckRightsOnGridClick.
    ''' </summary>
    Private bw_Add, bw_Modify, bw_Delete As Boolean

    ''' <summary>
    ''' Runs every check, so all failing controls show an error at once, then returns the combined
    ''' result; on an exception it returns whatever the flag held at that point.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Dim ls_Sql As String = ""
        Dim ll_Count As Long
        Dim ls_Message As String
        Dim row As DataRow
        Try
            wf_Isvalid = True
            ' Cleared up front because the member loop below may end without reaching a row that
            ' resets it.
            errProvider.SetError(grdTeamMember, "")

            ' The owner check runs before the name check, so when both fail, focus ends on
            ' txtTeamName.
            If IsNothing(cboOwner.SelectedValue) Then
                wf_Isvalid = False
                errProvider.SetError(cboOwner, "Please select a Owner Name")
                cboOwner.Focus()
                utcTeam.Tabs(0).Selected = True
            Else
                errProvider.SetError(cboOwner, "")
            End If

            ' Trim makes a name of only spaces count as empty.
            If Trim(txtTeamName.Text) = "" Then
                wf_Isvalid = False
                errProvider.SetError(txtTeamName, "Please enter Team Name")
                txtTeamName.Focus()
                utcTeam.Tabs(0).Selected = True

            Else
                errProvider.SetError(txtTeamName, "")

            End If

            ' Rows flagged IsDeleted are skipped, since they will not be saved.
            For Each row In odt_TeamMembers.Rows
                If row.Item("IsDeleted") = False Then
                    ' Counts this employee's TeamEmployee rows under any other team. For a new
                    ' team wl_TeamID is 0, so any existing membership counts as a conflict.
                    ls_Message = "SELECT COUNT(empID) FROM TeamEmployee  WHERE empID = " & row.Item("empID") & " AND tID <> " & wl_TeamID
                    ll_Count = clsDataStore.Access.GetSingleValue(ls_Message)
                    If ll_Count > 0 Then
                        wf_Isvalid = False
                        errProvider.SetError(grdTeamMember, "The employee(s) you are added in list is already belongs to another team")
                        utcTeam.Tabs(1).Selected = True
                        ' Stops at the first conflicting member and switches to the members tab so
                        ' the grid error is visible.
                        Exit For
                    Else
                        errProvider.SetError(grdTeamMember, "")
                    End If

                End If
            Next

            If wf_Isvalid = False Then
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function

    ''' <summary>
    ''' Inserts the Team row and its non-deleted members in one transaction, then reloads the grid
    ''' and empties the form for the next entry.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim lo_Tran As clsDataStore.Access.Transaction = New clsDataStore.Access.Transaction
        Dim ls_CreatedDate As String
        Dim ls_OwnerID As String
        Dim ls_Name As String
        Dim ls_Remarks As String
        Dim li_Count As Long
        Try
            ' The date is embedded as a quoted yyyy-MM-dd literal, time of day dropped.
            ls_CreatedDate = "'" & Format(dtpCreatedOn.Value.Date, "yyyy-MM-dd") & "'"
            If txtTeamName.Text = "" Then
                ls_Name = ""
            Else
                ' Single quotes are doubled so they survive inside the SQL string literal, e.g.
                ' Sales 'A' becomes Sales ''A''.
                ls_Name = Trim(txtTeamName.Text.Replace("'", "''"))
            End If
            If IsNothing(cboOwner.SelectedValue) Then
                ' No owner is stored as the string "0", because ls_OwnerID is a String.
                ls_OwnerID = 0
            Else
                ls_OwnerID = cboOwner.SelectedValue
            End If
            If txtRemarks.Text = "" Then
                ls_Remarks = ""
            Else
                ls_Remarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If

            lo_Tran.BeginTransaction()
            ' The InsertStatement result is kept as the new team's ID, and the member inserts
            ' below use it as tID. CStr of the CheckState writes "1" when checked and "0" when
            ' unchecked.
            wl_TeamID = lo_Tran.InsertStatement(" INSERT INTO Team(tName, empID, tCreatedDate, tRemarks,tIsActive) VALUES('" & ls_Name & "', '" & ls_OwnerID & "', " & ls_CreatedDate & ", '" & ls_Remarks & "','" & CStr(chkIsActive.CheckState) & "')")

            ' Every non-deleted member is inserted whatever its tID, because on a new team none of
            ' them exist in the database yet.
            For Each row As DataRow In odt_TeamMembers.Rows
                If row.Item("IsDeleted") = False Then
                    li_Count = lo_Tran.InsertStatement(" INSERT INTO TeamEmployee(tID,empID) VALUES('" & wl_TeamID & "','" & row.Item("empID") & "')")
                End If
            Next

            lo_Tran.CommitTransaction()
            MsgBox("Record Saved !", MsgBoxStyle.Information, "EQMS")
            ' Rebinding grdTeam replaces its columns, so wp_AddTableStyles must follow wp_Fill;
            ' wp_Clear then resets wl_TeamID to 0.
            wp_Fill()
            wp_AddTableStyles()
            wp_Clear()
        Catch ex As Exception
            ' Resetting wl_TeamID keeps a failed insert from turning the next Save into an update
            ' of a team that was rolled back.
            lo_Tran.RollbackTransaction()
            wl_TeamID = 0
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to new-team state: wl_TeamID 0, no members, empty fields, today's date,
    ''' active checked and no owner chosen.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            wl_TeamID = 0
            ' Empties the member rows; grdTeamMember is bound to this table, so it empties as
            ' well.
            odt_TeamMembers.Clear()
            txtTeamName.Text = ""
            lblDisplay.Text = ""

            txtRemarks.Text = ""
            dtpCreatedOn.Value = Today
            ' Guarded because setting index 0 on an empty list throws. Passing through 0 to -1
            ' leaves no selection, so SelectedValue is Nothing, which wf_Isvalid treats as no
            ' owner.
            If cboOwner.Items.Count > 0 Then
                cboOwner.SelectedIndex = 0
                cboOwner.SelectedIndex = -1
            End If
            ' New teams start active.
            chkIsActive.CheckState = CheckState.Checked
            txtTeamName.Focus()
            errProvider.SetError(txtTeamName, "")
            errProvider.SetError(cboOwner, "")
            errProvider.SetError(grdTeamMember, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Removes the loaded team's members, then the team, in one transaction.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim lo_Tran As clsDataStore.Access.Transaction = New clsDataStore.Access.Transaction
        Dim li_Count As Integer
        Try
            lo_Tran.BeginTransaction()
            ' Member rows go first, so no TeamEmployee row is left pointing at a removed team.
            li_Count = lo_Tran.DeleteStatement(" DELETE FROM TeamEmployee WHERE tID=" & wl_TeamID)
            li_Count = lo_Tran.DeleteStatement("DELETE FROM Team WHERE tID=" & wl_TeamID)
            lo_Tran.CommitTransaction()
            ' li_Count holds only the Team delete result, so the refresh runs only when the team
            ' row itself was removed.
            If li_Count > 0 Then
                MsgBox("Record Deleted Succesfully.", MsgBoxStyle.Information)
                wp_Fill()
                wp_AddTableStyles()
                wp_Clear()
            End If
        Catch ex As Exception
            lo_Tran.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Updates the Team row and then syncs TeamEmployee from odt_TeamMembers in the same
    ''' transaction, using tID to tell stored rows from rows added in this session.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim lo_Tran As clsDataStore.Access.Transaction = New clsDataStore.Access.Transaction
        Dim ls_CreatedDate As String
        Dim ls_OwnerID As String
        Dim ls_Name As String
        Dim ls_Remarks As String
        Dim li_Count As Long
        Try

            ls_CreatedDate = "'" & Format(dtpCreatedOn.Value.Date, "yyyy-MM-dd") & "'"

            If txtTeamName.Text = "" Then
                ls_Name = ""
            Else
                ls_Name = Trim(txtTeamName.Text.Replace("'", "''"))
            End If
            If IsNothing(cboOwner.SelectedValue) Then
                ls_OwnerID = 0
            Else
                ls_OwnerID = cboOwner.SelectedValue
            End If
            If txtRemarks.Text = "" Then
                ls_Remarks = ""
            Else
                ls_Remarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If

            lo_Tran.BeginTransaction()
            ' Uses the same quoting, owner and active-flag encoding as wp_Add.
            lo_Tran.UpdateStatement(" UPDATE Team SET tName='" & ls_Name & "', empID = '" & ls_OwnerID & "', tCreatedDate = " & ls_CreatedDate & ", tRemarks ='" & ls_Remarks & "', tIsActive = '" & CStr(chkIsActive.CheckState) & "' WHERE tID = " & wl_TeamID)


            ' Example: a stored member (tID 7) removed in the grid is deleted by teID; a member
            ' added in this session (tID 0) and then removed is skipped, since it was never
            ' stored.
            For Each row As DataRow In odt_TeamMembers.Rows
                If row.Item("IsDeleted") = True Then
                    If row.Item("tID") > 0 Then
                        lo_Tran.DeleteStatement("DELETE FROM TeamEmployee WHERE teID = " & row.Item("teID"))
                    End If
                Else
                    ' A tID of 0 comes from the column default in wp_DataTable, so the row is new
                    ' and is inserted under wl_TeamID.
                    If row.Item("tID") = 0 Then
                        li_Count = lo_Tran.InsertStatement(" INSERT INTO TeamEmployee(tID,empID) VALUES('" & wl_TeamID & "','" & row.Item("empID") & "')")
                    Else
                        ' Stored rows are written back with their own tID and empID, keyed by
                        ' teID.
                        If row.Item("tID") > 0 Then
                            lo_Tran.UpdateStatement(" UPDATE TeamEmployee SET tID = '" & row.Item("tID") & "'," & " empID = '" & row.Item("empID") & "'" & " WHERE teID = " & row.Item("teID") & " ")
                        End If
                    End If
                End If
            Next

            lo_Tran.CommitTransaction()
            MsgBox("Record Saved !", MsgBoxStyle.Information, "EQMS")
            wp_Fill()
            wp_AddTableStyles()
            wp_Clear()
        Catch ex As Exception
            lo_Tran.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the team grid and both owner combo boxes, leaving both combos with no selection.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_Sql As String
        Try
            ' The column order here is what wp_AddTableStyles addresses by index. LEFT JOIN keeps
            ' teams with no matching employee.
            ls_Sql = " SELECT Team.tID,Team.tName, Team.empID, Team.tCreatedDate,Employee.empName FROM Team LEFT JOIN Employee ON Team.empID = Employee.empID order by team.tname"
            grdTeam.DataSource = clsDataStore.Access.FillStatement(ls_Sql)

            ' Lists only employees whose empIsActive matches the true value from ClsValueParser,
            ' sorted by name.
            ls_Sql = " SELECT empID, empName FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY empName"
            cboOwner.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            cboOwner.DisplayMember = "empName"
            cboOwner.ValueMember = "empID"
            ' Same guarded 0-then--1 step as in wp_Clear, so no owner is preselected.
            If cboOwner.Items.Count > 0 Then
                cboOwner.SelectedIndex = 0
                cboOwner.SelectedIndex = -1
            End If
            ' The same query is run again for the search combo, so both lists hold the same
            ' employees.
            cboSOwnerName.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            cboSOwnerName.DisplayMember = "empName"
            cboSOwnerName.ValueMember = "empID"
            If cboSOwnerName.Items.Count > 0 Then
                cboSOwnerName.SelectedIndex = 0
                cboSOwnerName.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the tID of grdTeam's current row and copies that team's fields and members into the
    ''' form. Callers clear the form first, because the member rows are added to odt_TeamMembers.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim ls_Sql As String
        Dim dt_table As New DataTable
        Try
            Me.Cursor = Cursors.WaitCursor
            ' From here on the form is in edit mode, so btnSave will call wp_Edit.
            wl_TeamID = grdTeam.CurrentRow.Cells("tID").Value()
            'retrieve the current record
            ls_Sql = "SELECT tName,empID,tCreatedDate,tRemarks,tIsActive FROM Team WHERE tID= " & wl_TeamID

            clsDataStore.Access.FillStatement(ls_Sql, dt_table)
            If dt_table.Rows.Count > 0 Then
                txtTeamName.Text = IIf(IsDBNull(dt_table.Rows(0).Item("tName")), "", dt_table.Rows(0).Item("tName"))
                ' Names over 20 characters are shortened for the label. A 24-character name shows
                ' its first 15 characters plus "...", 18 in all; names of 20 or fewer show in
                ' full.
                If txtTeamName.Text.Length > 20 Then
                    lblDisplay.Text = Mid(dt_table.Rows(0).Item("tName"), 1, 15)
                    lblDisplay.Text += "..."
                Else
                    lblDisplay.Text = dt_table.Rows(0).Item("tName")
                End If
                ' A null owner is mapped to 0.
                cboOwner.SelectedValue = IIf(IsDBNull(dt_table.Rows(0).Item("empID")), 0, dt_table.Rows(0).Item("empID"))

                dtpCreatedOn.Value = IIf(IsDBNull(dt_table.Rows(0).Item("tCreatedDate")), Today, dt_table.Rows(0).Item("tCreatedDate"))

                txtRemarks.Text = IIf(IsDBNull(dt_table.Rows(0).Item("tRemarks")), "", dt_table.Rows(0).Item("tRemarks"))
                ' A null active flag shows as unchecked; otherwise the stored value is converted
                ' with CBool.
                If dt_table.Rows(0).IsNull("tIsActive") Then
                    chkIsActive.CheckState = CheckState.Unchecked
                Else
                    chkIsActive.Checked = CBool(dt_table.Rows(0).Item("tIsActive"))
                End If

                ' Selects tID, teID, empID and empName, the names of columns that wp_DataTable
                ' defines on odt_TeamMembers.
                ls_Sql = " SELECT TeamEmployee.tID,TeamEmployee.teID, TeamEmployee.empID, Employee.empName FROM TeamEmployee LEFT JOIN Employee ON TeamEmployee.empID = Employee.empID " & " WHERE tID = " & wl_TeamID
                clsDataStore.Access.FillStatement(ls_Sql, odt_TeamMembers)

                errProvider.SetError(txtTeamName, "")
                errProvider.SetError(cboOwner, "")
            End If

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Sets headers, widths and visibility by column position, so it must run after every rebinding
    ''' of either grid and must match the column order of the queries and of wp_DataTable.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdTeam
                ' Positions follow the team query: 0 tID and 2 empID are hidden; 1 tName, 3
                ' tCreatedDate and 4 empName are shown.
                .Columns.Item(0).Visible = False

                .Columns.Item(1).HeaderText = "Team Name"
                .Columns.Item(1).Width = 150
                .Columns.Item(1).Resizable = DataGridViewTriState.True
                .Columns.Item(1).ReadOnly = True
                .Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(2).Visible = False

                .Columns.Item(3).HeaderText = "Create On"
                .Columns.Item(3).Width = 90
                .Columns.Item(3).Resizable = DataGridViewTriState.False
                .Columns.Item(3).ReadOnly = True
                .Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(4).HeaderText = "Owner Name"
                .Columns.Item(4).Width = 150
                .Columns.Item(4).Resizable = DataGridViewTriState.False
                .Columns.Item(4).ReadOnly = True
                .Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            ' Positions follow wp_DataTable: TMStaticId, tID, teID and empID are hidden, empName
            ' is shown and IsDeleted is hidden.
            With grdTeamMember
                .Columns.Item(0).Visible = False
                .Columns.Item(1).Visible = False
                .Columns.Item(2).Visible = False
                .Columns.Item(3).Visible = False


                .Columns.Item(4).HeaderText = "Employee Name"
                .Columns.Item(4).Width = 150
                .Columns.Item(4).Resizable = DataGridViewTriState.False
                .Columns.Item(4).ReadOnly = True
                .Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(5).Visible = False
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the empty member table and binds it to grdTeamMember. It must run before anything
    ''' else uses odt_TeamMembers.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            odt_TeamMembers = New DataTable
            ' A local key that auto-increments from 1, independent of database IDs, so
            ' btnDel_Click can find unsaved rows with Rows.Find.
            odt_TeamMembers.Columns.Add().ColumnName = "TMStaticId"
            odt_TeamMembers.Columns.Item("TMStaticId").DataType = GetType(Long)
            odt_TeamMembers.PrimaryKey = New DataColumn() {odt_TeamMembers.Columns.Item("TMStaticId")}
            odt_TeamMembers.Columns.Item("TMStaticId").AutoIncrement = True
            odt_TeamMembers.Columns.Item("TMStaticId").AutoIncrementSeed = 1

            ' A default of 0 marks a member not yet stored under a team; wp_Edit relies on this to
            ' choose INSERT.
            odt_TeamMembers.Columns.Add().ColumnName = "tID"
            odt_TeamMembers.Columns.Item("tID").DataType = GetType(Long)
            odt_TeamMembers.Columns.Item("tID").DefaultValue = 0

            odt_TeamMembers.Columns.Add().ColumnName = "teID"
            odt_TeamMembers.Columns.Item("teID").DataType = GetType(Long)
            odt_TeamMembers.Columns.Item("teID").DefaultValue = 0

            odt_TeamMembers.Columns.Add().ColumnName = "empID"
            odt_TeamMembers.Columns.Item("empID").DataType = GetType(Long)
            odt_TeamMembers.Columns.Item("empID").DefaultValue = 0

            odt_TeamMembers.Columns.Add().ColumnName = "empName"
            odt_TeamMembers.Columns.Item("empName").DataType = GetType(String)
            odt_TeamMembers.Columns.Item("empName").DefaultValue = ""

            ' Soft-delete flag. Rows stay in the table so wp_Edit can still issue the DELETE for
            ' stored members.
            odt_TeamMembers.Columns.Add().ColumnName = "IsDeleted"
            odt_TeamMembers.Columns.Item("IsDeleted").DataType = GetType(Boolean)
            odt_TeamMembers.Columns.Item("IsDeleted").DefaultValue = False
            ' Binding happens here, after the schema is complete.
            wp_FillTeamMember()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Binds the member table with a view filter, so flagged rows vanish from the grid as soon as
    ''' IsDeleted is set.
    ''' </summary>
    Private Sub wp_FillTeamMember()
        Try
            ' A DataGridView bound to a DataTable shows its DefaultView, so this filter governs
            ' what grdTeamMember shows.
            odt_TeamMembers.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdTeamMember.DataSource = odt_TeamMembers
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the result of a ready-made query in grdTeam with styles applied and no row selected,
    ''' so no team looks loaded until a row is clicked.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)
        Try
            Dim dt_Dept As DataTable = clsDataStore.Access.FillStatement(ls_SQL)
            grdTeam.DataSource = dt_Dept
            wp_AddTableStyles()
            grdTeam.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Enables toolbar items from the rights of module 3 and btnAddEmployee from the view right of
    ''' module 2. A profile of -1 skips every check, leaving the controls as they were.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Dim ls_Sql As String
        Dim lb_CanView As Boolean
        Try
            If Not gl_ProfileID = -1 Then
                Call modLogin.wf_CheckModuleRights(3, bw_Add, bw_Modify, bw_Delete)
                ' Items 0 and 2 first follow the add right alone.
                If bw_Add = False Then
                    Me.TlStrip.Items(0).Enabled = False
                    Me.TlStrip.Items(2).Enabled = False
                ElseIf bw_Add = True Then
                    Me.TlStrip.Items(0).Enabled = True
                    Me.TlStrip.Items(2).Enabled = True
                End If
                ' Item 2 is then switched off when neither right is held and on when both are.
                ' With only one right it keeps the add-based state, e.g. add False and modify True
                ' leaves item 2 off.
                If bw_Modify = False And bw_Add = False Then
                    Me.TlStrip.Items(2).Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then
                    Me.TlStrip.Items(2).Enabled = True
                End If

                ' Item 4 follows the delete right.
                If bw_Delete = False Then
                    Me.TlStrip.Items(4).Enabled = False
                ElseIf bw_Delete = True Then
                    Me.TlStrip.Items(4).Enabled = True
                End If

                ' The single value returned is converted to Boolean to decide whether the employee
                ' form can be opened from here.
                ls_Sql = "SELECT prCanView FROM ProfileRights WHERE modID = " & 2 & " AND profID = " & gl_ProfileID
                lb_CanView = clsDataStore.Access.GetSingleValue(ls_Sql)
                If lb_CanView = True Then
                    btnAddEmployee.Enabled = True
                Else
                    btnAddEmployee.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Once an existing team is selected, item 2 follows the modify right alone, overriding the
    ''' add-based state from wp_CheckRightsOnLoad.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try

            If Not gl_ProfileID = -1 Then
                If bw_Modify = True Then
                    Me.TlStrip.Items(2).Enabled = True
                ElseIf bw_Modify = False Then
                    Me.TlStrip.Items(2).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Applies the shared gc_BackColor to the form, toolbar and search box, with white as the
    ''' second gradient color of the search box.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            Me.TlStrip.BackColor = gc_BackColor
            Me.SearchBox.HeaderCollapsedAppearance.BackColor = gc_BackColor
            Me.SearchBox.HeaderCollapsedAppearance.BackColor2 = Color.White
            Me.SearchBox.HeaderExpandedAppearance.BackColor = gc_BackColor
            Me.SearchBox.HeaderExpandedAppearance.BackColor2 = Color.White
            Me.SearchBox.ContentAreaAppearance.BackColor = gc_BackColor
            Me.SearchBox.ContentAreaAppearance.BackColor2 = Color.White

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: rights first, wp_Fill before the styling of grdTeam, and wp_DataTable
    ''' before wp_AddTableStyles, because grdTeamMember has no columns until it is bound.
    ''' </summary>
    Private Sub frmTeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            Me.Cursor = Cursors.WaitCursor
            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_DataTable()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Opens FrmTeamMember modally with StaticID 0 and hands it this form's own member table; rows
    ''' it adds to that table show up in grdTeamMember through the binding.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim ofrmTeamMember As New FrmTeamMember
        Try
            ofrmTeamMember.StaticID = 0
            ofrmTeamMember.odt_TeamMembers = odt_TeamMembers
            ofrmTeamMember.ShowDialog()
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
    ''' Marks the current member as deleted rather than removing it; the row leaves the grid through
    ''' the IsDeleted filter and is acted on only at save time.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Try
            ' RowCount counts only visible rows, so an empty filtered grid stops here.
            If grdTeamMember.RowCount = 0 Then
                MsgBox(" Please Select A record To Delete.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim row As DataRow
            Dim list() As DataRow
            Dim ll_StatiId As Long

            ' TMStaticId is the table's primary key, so the Find on the next line returns this
            ' exact row.
            ll_StatiId = grdTeamMember.CurrentRow.Cells("TMStaticId").Value
            ' set the status to deleted
            odt_TeamMembers.Rows.Find(ll_StatiId).Item("IsDeleted") = True
            ' The Select on the same key yields the same row, so the loop below sets the flag
            ' again.
            list = odt_TeamMembers.Select("TMStaticId =" & ll_StatiId)

            For Each row In list
                row.Item("ISDeleted") = True
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Saves only after validation passes, then restores the load-time toolbar state, because the
    ''' save ends by clearing the form.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_Isvalid() = True Then
                txtRemarks.Focus()
                ' The save path is chosen by whether a stored team is loaded.
                If wl_TeamID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                wp_CheckRightsOnLoad()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the form and undoes any grid-click change to the toolbar.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            Call wp_Clear()
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the loaded team after confirmation, but only when CanDeleteStatements accepts the
    ''' two count queries on TeamEmployee and AdhocTeam.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        'form the query which needs to be evaluated to check if the record can be deleted
        ' based on the tables provided the query will differ
        Dim lcol_Statements As New Collection
        Try
            ' A value of 0 means no stored team is loaded.
            If wl_TeamID > 0 Then
                If MessageBox.Show("Are you sure you want to Delete this record ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    lcol_Statements.Add("SELECT COUNT(1) FROM TeamEmployee WHERE tID=" & wl_TeamID)

                    lcol_Statements.Add("SELECT COUNT(1) FROM AdhocTeam WHERE tID=" & wl_TeamID)

                    If clsDataStore.Access.CanDeleteStatements(lcol_Statements) = True Then
                        Call wp_Delete()
                    Else
                        ' When lg_Edition equals 4 the message names both tables; otherwise it
                        ' names Team Employee only.
                        If lg_Edition = 4 Then
                            MsgBox("Data Already Use In Either " & vbCrLf & " - Team Employee " & vbCrLf & " - Adhoc Team" & vbCrLf & " Cannot Delete this Record!!!", MsgBoxStyle.Information)
                        Else
                            MsgBox("Data Already Use In  Team Employee " & vbCrLf & " Cannot Delete this Record!!!", MsgBoxStyle.Information)
                        End If

                    End If
                End If
            Else
                MsgBox("Select the Record to Delete!!!", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the clicked team. wp_Clear runs first so the member rows from wp_Retrieve do not join
    ''' those of the previous team.
    ''' </summary>
    Private Sub grdTeam_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdTeam.CellClick
        Try
            If grdTeam.Rows.Count = 0 Then
                Exit Sub
            End If
            wp_CheckRightsOnGridClick()
            wp_Clear()
            wp_Retrieve()
            txtTeamName.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the shared form reference so that the next request creates a new instance, the same
    ''' IsNothing pattern btnAddEmployee_Click uses.
    ''' </summary>
    Private Sub frmTeam_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            wl_TeamID = 0
            ObjectForm.ObjFrmTeam = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the team query from the filled-in search fields only; with none filled, the query
    ''' returns every team.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim lo_WhereCondition As New ClsConditionBuilder()
        Dim ls_SQL As String
        Try
            Me.Cursor = Cursors.WaitCursor
            ls_SQL = "SELECT Team.tID,Team.tName, Team.empID, Team.tCreatedDate,Employee.empName FROM Team LEFT JOIN Employee ON Team.empID = Employee.empID"

            lo_WhereCondition.BaseQuery = ls_SQL
            If txtSName.Text <> "" Then
                ' Bad input stops the search before any query runs; Exit Sub inside Try still runs
                ' Finally, so the cursor is restored.
                If HasSpecialChr(txtSName.Text) Then
                    errProvider.SetError(txtSName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(txtSName, "")
                    lo_WhereCondition.Add("tName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSName.Text.Replace("'", "''"), , True)
                End If
            Else
                errProvider.SetError(txtSName, "")
            End If


            ' The owner filter applies only when an owner is selected in the search combo.
            If IsNothing(cboSOwnerName.SelectedValue) = False Then
                lo_WhereCondition.Add("Team.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSOwnerName.SelectedValue, , True)
            End If

            ' The date filter applies only when the date picker's check box is ticked.
            If dtpSCreatedOn.Checked Then
                lo_WhereCondition.Add("tCreatedDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpSCreatedOn.Value, , True)
            End If

            ' The sort is appended after GetQuery, so it follows any WHERE clause.
            ls_SQL = lo_WhereCondition.GetQuery
            ls_SQL &= " order by Team.tName"

            wp_FillSearchData(ls_SQL)
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ls_SQL = Nothing
            lo_WhereCondition = Nothing
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Reloads all teams with the same query as wp_Fill, without touching the combos or the loaded
    ''' team.
    ''' </summary>
    Private Sub btnSearchAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchAll.Click
        Dim ls_Sql As String
        Try
            Me.Cursor = Cursors.WaitCursor
            ls_Sql = " SELECT Team.tID,Team.tName, Team.empID, Team.tCreatedDate,Employee.empName FROM Team LEFT JOIN Employee ON Team.empID = Employee.empID order by team.tname "
            grdTeam.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            wp_AddTableStyles()
            grdTeam.ClearSelection()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the name error as soon as the user types.
    ''' </summary>
    Private Sub txtTeamName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTeamName.TextChanged
        Try
            errProvider.SetError(txtTeamName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the owner error; this also fires when code changes the selection, as wp_Clear and
    ''' wp_Fill do.
    ''' </summary>
    Private Sub cboOwner_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOwner.SelectedIndexChanged

        Try

            errProvider.SetError(cboOwner, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Opens one shared employee form inside ow_Main, or focuses it when it is already open.
    ''' </summary>
    Private Sub btnAddEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEmployee.Click
        Try
            If IsNothing(ObjFrmEmployee) Then
                ObjFrmEmployee = New frmEmployee
                ObjFrmEmployee.MdiParent = ow_Main
                ObjFrmEmployee.Show()
            Else
                ObjFrmEmployee.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Requeries active employees for cboOwner only; cboSOwnerName keeps its earlier list.
    ''' </summary>
    Private Sub btnEmployeeRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmployeeRefresh.Click
        Try
            Dim ls_Sql As String
            ls_Sql = " SELECT empID, empName FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY empName"
            cboOwner.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            cboOwner.DisplayMember = "empName"
            cboOwner.ValueMember = "empID"
            ' Any owner chosen before the refresh is cleared and must be picked again.
            If cboOwner.Items.Count > 0 Then
                cboOwner.SelectedIndex = 0
                cboOwner.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

End Class
