''' <summary>
''' Lists enquiries whose status is 0 and whose empId is 0 in a grid with a tick-box column. The
''' user picks an employee and saves, and each ticked enquiry's empID is set to that employee.
''' LoadAssign (47 or 9) must be set before the form loads, because it decides the window title, the
''' rights checked and which employees the combo offers. wl_empId is set only when the user commits
''' a combo pick; the count query and the update both read it. wl_enqID holds the last clicked
''' enquiry for the More Details dialog. A save runs validation, update, clear, refill and column
''' styling, in that order.
''' </summary>
Public Class frmAssgin
   Implements ITransaction
#Region "Class Level Variables"
    ''' <summary>
    ''' Enquiry ID of the last clicked grid row, read by the More Details menu. The update loop
    ''' overwrites it with UpdateStatement's return value, and wp_Clear resets it to 0.
    ''' </summary>
    Dim wl_enqID As Long
    ''' <summary>
    ''' Employee chosen in cboEmployee, set only in SelectionChangeCommitted. It is concatenated
    ''' into the count and update SQL, and wp_Clear resets it to 0.
    ''' </summary>
    Dim wl_empId As Long
    ''' <summary>
    ''' wp_save compares this against zero; any value above 0 stops the save with an "already
    ''' Assign" message.
    ''' </summary>
    Dim wl_GridEmpId As Long
    ''' <summary>
    ''' These three rights flags are passed to wf_CheckModuleRights in wp_CheckRightsOnLoad and then
    ''' read to enable or disable toolbar items.
    ''' </summary>
    Dim bw_Add As Boolean
    Dim bw_Modify As Boolean
    Dim bw_Delete As Boolean
    ''' <summary>
    ''' Module ID used to pick the employee query, window title, rights module and label suffix.
    ''' Only 47 and 9 have branches; any other value matches none of them.
    ''' </summary>
    Dim wl_ModID As Long
#End Region

#Region "Properties"
    '-------------------------------------------------------------------------
    ' Purpose   : Property to identify Module Name
    '                
    '-------------------------------------------------------------------------

    Public Property LoadAssign() As Long
        Get
            Return wl_ModID
        End Get
        Set(ByVal value As Long)
            ' Must be assigned before the form is shown, because frmAssgin_Load reads wl_ModID
            ' through wp_CheckRightsOnLoad, wp_Fill and wp_SetContorlEdition.
            wl_ModID = value
        End Set
    End Property

#End Region
#Region "Button Events"
    '-------------------------------------------------------------------------
    ' Procedure	    :   btnNew_click
    ' Description   :   Calls wp_Clear when New Button is clicked 
    '
    '-------------------------------------------------------------------------
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            ' frmAssgin_Load hides btnNew, so this handler runs only while that button is visible.
            wp_Clear()
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    '-------------------------------------------------------------------------
    ' Procedure	:     btnSave_Click
    ' Description   :   Assigns the selected enquiries to the selected employee.
    '
    '-------------------------------------------------------------------------

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' wp_save catches and reports its own exceptions, so this outer handler only catches
            ' what escapes it.
            wp_save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    '-------------------------------------------------------------------------
    ' Procedure   : btnClose_Click
    ' Description : Closes the Called Form & Unloads from memory
    '
    '-------------------------------------------------------------------------
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Closing raises frmAssign_closing, which sets ObjectForm.ObjFrmAssign to Nothing.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
#End Region
#Region "Procedure"
    '-------------------------------------------------------------------------
    ' Procedure  : wp_AddTableStyles
    ' Description : Sets Header Name & Columns width of Grid
    '-------------------------------------------------------------------------'
    Private Sub wp_AddTableStyles()
        Try
            ' Column indexes assume the bound enquiry SELECT. Index 0 is the tick-box column, and
            ' 1 to 9 follow the query's field order: enqID, enqDate, time, name, address,
            ' telephone, email, empID, Region. Rebinding the grid calls for this method again,
            ' because the Names set here are what other code uses to look up cells.
            With grdAssginEnquiry

                .Columns(0).HeaderText = "Select" '- Checkbox column
                .Columns(0).Width = 50
                .Columns(0).ReadOnly = False
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Enquiry No." '- Textbox
                .Columns(1).Width = 100
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' wp_UpdateEnquiry and grdAssginEnquiry_CellClick read the enquiry ID through the
                ' name "EnqID", so renaming this column breaks both.
                .Columns(1).Name = "EnqID"

                .Columns(2).HeaderText = "Date"  '- Textbox
                .Columns(2).Width = 90
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(2).Name = "Date"


                ' Editions 1 and 2 hide the time column. Any other edition shows it and names it
                ' "Time".
                Select Case lg_Edition
                    Case 1, 2
                        .Columns(3).Visible = False
                    Case Else
                        .Columns(3).HeaderText = "Time" '- Textbox
                        .Columns(3).Width = 50
                        .Columns(3).ReadOnly = True
                        .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(3).Name = "Time"
                End Select

                .Columns(4).HeaderText = "Customer Name" '- textbox
                .Columns(4).Width = 170
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).Name = "CustomerName"

                .Columns(5).HeaderText = "Address" '- textbox
                .Columns(5).Width = 110
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).Name = "Address"

                .Columns(6).HeaderText = "Telephone No" '- textbox
                .Columns(6).Width = 100
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(6).Name = "TelephoneNo"

                .Columns(7).HeaderText = "Email ID" '- textbox
                .Columns(7).Width = 100
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(7).Name = "Email ID"

                ' Columns 8 (Enquiry.empID) and 9 (Region) stay bound but hidden. Column 8 is
                ' named "EmpID" so it can be read by name.
                .Columns(8).Visible = False
                .Columns(8).Name = "EmpID"
                .Columns(9).Visible = False
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Sends one UPDATE for each ticked row. An exception stops the loop, so rows already updated
    ''' stay updated and "Record Saved" is not shown.
    ''' </summary>
    Private Sub wp_UpdateEnquiry()
        'To save record in Database
        Try
            For Each dgvrow As DataGridViewRow In grdAssginEnquiry.Rows
                ' Only rows whose tick-box cell compares equal to True are assigned.
                If dgvrow.Cells(0).Value = True Then
                    ' Example: employee 4 with rows 12 and 15 ticked gives "Update Enquiry set
                    ' empID = 4 Where enqID = 12" and then the same statement for 15. After the
                    ' loop, wl_enqID holds the last call's return value.
                    wl_enqID = clsDataStore.Access.UpdateStatement("Update Enquiry set empID = " & wl_empId & " Where enqID = " & dgvrow.Cells("EnqID").Value)
                End If
            Next
            MsgBox(" Record Saved !", MsgBoxStyle.Information, "EQMS")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Validates, assigns, then rebuilds the screen. wp_Clear resets the combo and ticks, wp_Fill
    ''' reloads the list, and wp_AddTableStyles restyles the rebound grid.
    ''' </summary>
    Private Sub wp_save()
        Try
            ' Moving focus off the grid ends any cell edit in progress, so a tick still being
            ' edited counts when wf_Isvalid reads the cells.
            txtNoOfEnquiry.Focus()
            If wf_Isvalid() <> False Then
                ' Checked only after validation passes; a value above 0 exits before any UPDATE
                ' runs.
                If wl_GridEmpId > 0 Then
                    MsgBox("Enquiry is already Assign.", MsgBoxStyle.Information, "EQMS")
                    Exit Sub
                End If
                ' The grid query filters on empId = 0, so after wp_Fill the enquiries just
                ' assigned no longer appear.
                wp_UpdateEnquiry()
                wp_Clear()
                wp_Fill()
                wp_AddTableStyles()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Shows how many enquiries are assigned to wl_empId, across every status, in txtNoOfEnquiry.
    ''' Example: an employee owning 3 enquiries shows "3".
    ''' </summary>
    Private Sub wp_RetrieveTotalAssign()
        Try
            Dim ls_SQL As String
            Dim ldt_Total As New DataTable
            ' COUNT returns exactly one row, so Rows(0) below exists even when the employee has no
            ' enquiries (the count is then 0).
            ls_SQL = "SELECT count (*) as Total FROM Enquiry where empID = " & wl_empId
            ldt_Total = clsDataStore.Access.FillStatement(ls_SQL)
            If IsDBNull(ldt_Total.Rows(0).Item("Total")) = True Then
                txtNoOfEnquiry.Text = ""
            Else
                txtNoOfEnquiry.Text = ldt_Total.Rows(0).Item("Total")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Enables or disables toolbar item 2 from the modify right. When gl_ProfileID is -1, the
    ''' toolbar is left untouched.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        'to check user has rights to modify
        Try
            If gl_ProfileID <> -1 Then
                If bw_Modify = True Then
                    TlStrip.Items(2).Enabled = True
                ElseIf bw_Modify = False Then
                    TlStrip.Items(2).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' ls_SQL has no declared type and is passed straight to FillStatement. The grid is rebound,
    ''' restyled so column names exist, and its selection cleared.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)
        'it fill data in Grid according to passed Sql
        Try
            Dim dt As DataTable = clsDataStore.Access.FillStatement(ls_SQL)
            grdAssginEnquiry.DataSource = dt
            wp_AddTableStyles()
            grdAssginEnquiry.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Gives the form, toolbar and search group a gradient from gc_BackColor to white in the header
    ''' and content areas.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
            ultragrpSearch.HeaderCollapsedAppearance.BackColor = gc_BackColor
            ultragrpSearch.HeaderCollapsedAppearance.BackColor2 = Color.White
            ultragrpSearch.HeaderExpandedAppearance.BackColor = gc_BackColor
            ultragrpSearch.HeaderExpandedAppearance.BackColor2 = Color.White
            ultragrpSearch.ContentAreaAppearance.BackColor = gc_BackColor
            ultragrpSearch.ContentAreaAppearance.BackColor2 = Color.White
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Edition 1 hides the region filter. Module 47 or 9 appends a suffix to lblQuoDet, and each
    ''' call appends again, so the suffix repeats if this runs twice.
    ''' </summary>
    Private Sub wp_SetContorlEdition()
        Try
            Select Case lg_Edition
                Case 1
                    lblRegion.Visible = False
                    cboSRegion.Visible = False
            End Select

            Select Case wl_ModID
                Case 47
                    lblQuoDet.Text = lblQuoDet.Text & " (Team)"
                Case 9
                    lblQuoDet.Text = lblQuoDet.Text & " (Organization)"
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region
#Region "Interface"
    ' -------------------------------------------------------------------------
    ' Function     :   wf_IsValid
    ' Description  :   Validating Data,Checks for Null & Type Match
    '-------------------------------------------------------------------------
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        ' Runs both checks, the employee pick and at least one ticked row, so both error icons can
        ' show at once. Returns True only when both pass.
        Dim bln_Valid As Boolean
        Dim bl_Assign As Boolean = False
        Try
            bln_Valid = True
            'Employee name compulsary
            If cboEmployee.SelectedValue = Nothing Then
                bln_Valid = False
                ' A SelectedValue equal to Nothing, as when SelectedIndex is -1, marks the
                ' employee as missing and moves focus to the combo.
                ErrAssignEnquiry.SetError(cboEmployee, "Select a Employee.")
                cboEmployee.Focus()
            Else
                ErrAssignEnquiry.SetError(cboEmployee, "")
            End If

            'checking atleast one record selected from grid for assign
            For Each row As DataGridViewRow In grdAssginEnquiry.Rows
                ' Stops at the first ticked row; one tick is enough to pass this check.
                If row.Cells(0).Value = True Then
                    bl_Assign = True
                    Exit For
                End If
            Next
            ' No ticked row, including an empty grid, fails validation and flags the grid.
            If bl_Assign = False Then
                bln_Valid = False
                ErrAssignEnquiry.SetError(grdAssginEnquiry, "Select a record to Assign.")
            Else
                ErrAssignEnquiry.SetError(grdAssginEnquiry, "")
            End If

            If bln_Valid = True Then
                ErrAssignEnquiry.SetError(cboEmployee, "")
                ErrAssignEnquiry.SetError(grdAssginEnquiry, "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Return bln_Valid
    End Function

    ''' <summary>
    ''' Required by ITransaction; the body is empty, as are wp_Delete, wp_Edit and wp_Retrieve.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add

    End Sub
    ' -------------------------------------------------------------------------
    ' Procedure    : wp_clear
    ' Description  : Clears control
    ' -------------------------------------------------------------------------
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        ' Resets the selection state to the post-load state. wl_ModID and wl_GridEmpId are not
        ' reset.
        Try
            txtNoOfEnquiry.Text = ""
            wl_enqID = 0
            wl_empId = 0
            ' Unchecking the select-all box raises CheckedChanged, which unticks every row. The
            ' loop below covers the case where the box was already unchecked and no event fires.
            chkbxSelectAll.CheckState = CheckState.Unchecked
            ' Setting -1 raises SelectedIndexChanged but not SelectionChangeCommitted. That is why
            ' wl_empId is zeroed explicitly above.
            cboEmployee.SelectedIndex = -1
            grdAssginEnquiry.ClearSelection()
            ErrAssignEnquiry.SetError(grdAssginEnquiry, "")
            ErrAssignEnquiry.SetError(cboEmployee, "")
            For Each row As DataGridViewRow In grdAssginEnquiry.Rows
                row.Cells(0).Value = False
            Next

            ' Re-applies the rights-based toolbar state after the reset.
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub
    ' -------------------------------------------------------------------------
    ' Procedure    : wp_fill
    ' Description  : Fill the datagrid & all referenced comboboxes
    ' -------------------------------------------------------------------------
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_SQL As String
        Try
            ls_SQL = ""
            ' Loads the employee combo for the module, then the unassigned-enquiry grid, then the
            ' region filter combo.
            Select Case wl_ModID
                Case 47
                    ' Module 47 lists active employees in teams whose Team.empID is gl_EmpID, plus
                    ' gl_EmpID itself with no active filter. UNION ALL keeps duplicates, so that
                    ' employee can appear twice; ORDER BY sorts the whole union.
                    ls_SQL = "SELECT DISTINCT(Employee.empID),empName  FROM (Employee " _
                            & " LEFT JOIN TeamEmployee ON Employee.empID = TeamEmployee.empID)" _
                            & " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" _
                            & " WHERE Team.empID = " & gl_EmpID _
                            & " AND empIsActive = " & BooleanValue(True) _
                            & "" _
                            & " UNION ALL " _
                            & " SELECT Employee.empID,Employee.empName " _
                            & " FROM Employee" _
                            & " WHERE empID = " & gl_EmpID & "" _
                            & " ORDER BY empName ASC "
                ' Module 9 lists every active employee by name.
                Case 9
                    ls_SQL = " SELECT empID, empName " _
                           & " FROM Employee" _
                           & " WHERE empIsActive = " & BooleanValue(True) _
                           & " ORDER BY empName ASC "
            End Select

            'Fill Employee
            cboEmployee.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            ' DisplayMember shows empName and ValueMember makes SelectedValue return empID, which
            ' SelectionChangeCommitted converts into wl_empId.
            cboEmployee.DisplayMember = "empName"
            cboEmployee.ValueMember = "empID"
            ' Selecting index 0 and then -1 leaves the bound combo blank, so the user must make a
            ' committed pick before wl_empId is set.
            If cboEmployee.Items.Count > 0 Then
                cboEmployee.SelectedIndex = 0
                cboEmployee.SelectedIndex = -1
            End If

            'TO FILL GRIDS WITH THE DATAS
            ls_SQL = "SELECT Enquiry.enqID, Enquiry.enqDate," _
                   & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") _
                   & ", Enquiry.enqName, Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, " _
                   & " Enquiry.empID, Region.usrcName As [Region] FROM Enquiry LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID" _
                   & " WHERE enqStatus_syscID=0 And empId =0 order By enqId desc"

            ' Binds without styling, so callers run wp_AddTableStyles afterwards to name and size
            ' the columns.
            grdAssginEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            grdAssginEnquiry.ClearSelection()

            ' Region choices come from active usrChild rows with usrpID 8, sorted by name. Their
            ' usrcID is matched against enqRegion_usrcID in the search.
            ls_SQL = "SELECT usrcID, usrcName from usrChild" _
                    & " Where usrpID = " & 8 _
                    & " AND usrcIsActive = " & BooleanValue(True) _
                    & " ORDER BY usrcName ASC"
            cboSRegion.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSRegion.DisplayMember = "usrcName"
            cboSRegion.ValueMember = "usrcID"
            If cboSRegion.Items.Count > 0 Then
                cboSRegion.SelectedIndex = 0
                cboSRegion.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
      
    End Sub

#End Region
#Region "Form Level Events"
    '-------------------------------------------------------------------------
    ' Procedure	:     Me.Load
    ' Description   :   Sets the icon & Disable Controls which need to be disabled.
    '
    '-------------------------------------------------------------------------
    Private Sub frmAssgin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Order matters. Rights come first because they set the title and toolbar from wl_ModID.
        ' Fill precedes styling because the styled columns exist only after binding.
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            Me.Cursor = Cursors.WaitCursor
            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_AddTableStyles()
            wp_SetContorlEdition()

            ' btnNew stays hidden for this form whatever the rights allow.
            btnNew.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub
    ''' <summary>
    ''' Applies the module rights to the toolbar and to btnAddEmployee. Profile -1 skips every check
    ''' and leaves the controls as designed.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Dim ls_SQL As String
        Dim bl_value As Boolean
        Try
            ' Only modules 47 and 9 fetch rights and set a title. Other values keep the flags from
            ' any earlier call.
            If gl_ProfileID <> -1 Then
                Select Case wl_ModID
                    Case 47
                        Call wf_CheckModuleRights(47, bw_Add, bw_Modify, bw_Delete)
                        Me.Text = "Team Assign Enquiry"
                    Case 9
                        Call wf_CheckModuleRights(9, bw_Add, bw_Modify, bw_Delete)
                        Me.Text = "Organization Assign Enquiry"
                End Select
                'New button disable
                If bw_Add = False Then
                    ' Items 0 and 2 follow the add right first. The block below only changes item
                    ' 2 when add and modify agree. Example: add False and modify True leaves item
                    ' 2 disabled.
                    TlStrip.Items(0).Enabled = False
                    TlStrip.Items(2).Enabled = False
                ElseIf bw_Add = True Then
                    TlStrip.Items(0).Enabled = True
                    TlStrip.Items(2).Enabled = True
                End If
                'check user has rights to modify - save button
                If bw_Modify = False And bw_Add = False Then
                    TlStrip.Items(2).Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then
                    TlStrip.Items(2).Enabled = True
                End If
                ' prCanView for module 2 in this profile decides whether the Add Employee button
                ' is enabled.
                ls_SQL = "SELECT prCanView" _
                      & " FROM ProfileRights" _
                      & " WHERE modID = " & 2 _
                      & " AND profID = " & gl_ProfileID
                bl_value = clsDataStore.Access.GetSingleValue(ls_SQL)
                ' The single value from GetSingleValue is stored as a Boolean, and only True
                ' enables the button.
                If bl_value = True Then
                    btnAddEmployee.Enabled = True
                Else
                    btnAddEmployee.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    '-------------------------------------------------------------------------
    ' Procedure	:     combobox selectionchngcommited
    ' Description   :   selects empID from combo also retrive total no of enquiry assign
    '
    '-------------------------------------------------------------------------
    Private Sub cboEmployee_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEmployee.SelectionChangeCommitted
        ' SelectionChangeCommitted fires on user picks only, not on code setting SelectedIndex, so
        ' wl_empId tracks the user's choice.
        Try
            ' CLng converts the bound empID. The count for that employee is then shown straight
            ' away.
            wl_empId = CLng(cboEmployee.SelectedValue)
            wp_RetrieveTotalAssign()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    '-------------------------------------------------------------------------
    ' Procedure	:     grdAssginEnquiry_CellClick
    ' Description   :   stores the enquiry number of the clicked row
    '
    '-------------------------------------------------------------------------
    Private Sub grdAssginEnquiry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAssginEnquiry.CellClick
        ' Records the clicked enquiry so the More Details menu can open it, and clears any grid
        ' error.
        Try
            Me.Cursor = Cursors.WaitCursor
            ' With no rows there is no current row to read, so the handler resets the cursor and
            ' leaves.
            If Me.grdAssginEnquiry.RowCount = 0 Then
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
            ' Reads the current row's enquiry through the "EnqID" column name set in
            ' wp_AddTableStyles.
            wl_enqID = CInt(Me.grdAssginEnquiry.CurrentRow.Cells("EnqID").Value)
            ErrAssignEnquiry.SetError(grdAssginEnquiry, "")

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    '-------------------------------------------------------------------------
    ' Procedure	    :    Initialize Os for Closing 
    ' Description   :    Initialize the Os to be close when form is closing
    '
    '-------------------------------------------------------------------------
    Private Sub frmAssign_closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Clears the shared form reference when the form closes.
        Try
            ' Once it is Nothing, an IsNothing check like the one in btnAddEmployee_Click would
            ' create a fresh instance.
            ObjectForm.ObjFrmAssign = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region
    '----------------------------------------------------------------------------''
    ' Procedure    : btnSearch_click()
    ' Description  : Calls the show selected data in the gridenquiry Depending
    '                upon the dropdowns selected
    '-----------------------------------------------------------------------------'
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim ls_Sql As String
        Dim CndBuilder As New ClsConditionBuilder
        Try
            ' Builds the same unassigned-enquiry query as wp_Fill, minus ORDER BY, then adds
            ' optional name and region conditions.
            Me.Cursor = Cursors.WaitCursor
            ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," _
                   & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") _
                   & ", Enquiry.enqName, Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, " _
                   & " Enquiry.empID, Region.usrcName AS [Region] FROM Enquiry LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID " _
                   & "WHERE enqStatus_syscID=0 And empId =0 "

            ' The builder starts from the base query, which already has a WHERE clause, and
            ' GetQuery returns it with the added conditions.
            CndBuilder.BaseQuery = ls_Sql
            If txtCusName.Text <> "" Then
                ' A name containing any listed character sets an error and exits. Finally still
                ' restores the cursor.
                If HasSpecialChr(txtCusName.Text) = True Then
                    ErrAssignEnquiry.SetError(txtCusName, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                    Exit Sub
                Else
                    ErrAssignEnquiry.SetError(txtCusName, "")
                    CndBuilder.Add("enqname", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtCusName.Text.Replace("'", "'''"), Nothing, True)
                End If
            Else
                ErrAssignEnquiry.SetError(txtCusName, "")
            End If
            ' When a region is selected, an Equals condition on enqRegion_usrcID uses its usrcID.
            If IsNothing(cboSRegion.SelectedValue) = False Then
                CndBuilder.Add("enqRegion_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSRegion.SelectedValue, Nothing, True)
            End If

            ' ORDER BY is appended after GetQuery, so the added conditions come before it.
            ls_Sql = CndBuilder.GetQuery
            ls_Sql = ls_Sql & " order by Enquiry.enqID desc"

            wp_FillSearchData(ls_Sql)
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ls_Sql = Nothing
            CndBuilder = Nothing
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub
    '-------------------------------------------------------------------------
    ' Procedure    :   btnShowAll_Click
    ' Description  :   Show all enquiries without the conditions
    '================================================================================

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Dim ls_Sql As String
        Try
            Me.Cursor = Cursors.WaitCursor
          ' Same query as wp_Fill, reloading every unassigned enquiry. The search fields are left
          ' as they are.
          ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," _
                & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") _
                & ", Enquiry.enqName, Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, " _
                & " Enquiry.empID, Region.usrcName As [Region] FROM Enquiry LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID" _
                & " WHERE enqStatus_syscID=0 And empId =0 order By enqId desc"

            ' Rebinding resets the columns, so styling is reapplied before the selection is
            ' cleared.
            grdAssginEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            wp_AddTableStyles()
            grdAssginEnquiry.ClearSelection()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    '-------------------------------------------------------------------------
    ' Procedure	:     combobox selectionchng
    ' Description   :   clear error provider
    '
    '-------------------------------------------------------------------------
    Private Sub cboEmployee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEmployee.SelectedIndexChanged
        ' Also fires when code changes the index, for example in wp_Clear and wp_Fill, so the
        ' employee error clears on every change.
        Try
            ErrAssignEnquiry.SetError(cboEmployee, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    '-------------------------------------------------------------------------
    ' Procedure	:     btnAddEmployee_Click
    ' Description   :   adds emply
    '
    '-------------------------------------------------------------------------
    Private Sub btnAddEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEmployee.Click
        Try
            ' Keeps one employee form open as an MDI child of ow_Main. A second click focuses the
            ' existing one.
            If IsNothing(ObjectForm.ObjFrmEmployee) = True Then
                ObjectForm.ObjFrmEmployee = New frmEmployee
                ObjectForm.ObjFrmEmployee.MdiParent = ow_Main
                ObjectForm.ObjFrmEmployee.Show()
            Else
                ObjectForm.ObjFrmEmployee.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    '-------------------------------------------------------------------------
    ' Procedure	:     btnRefreshEmployee_Click
    ' Description   :   fill employee combo box by refreshing
    '
    '-------------------------------------------------------------------------
    Private Sub btnRefreshEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshEmployee.Click
        ' Reloads the employee combo with the same module queries as wp_Fill, so newly added
        ' employees appear.
        Dim ls_SQL As String = ""
        Try
            Select Case wl_ModID
                Case 47
                    ls_SQL = "SELECT DISTINCT(Employee.empID),empName  FROM (Employee " _
                            & " LEFT JOIN TeamEmployee ON Employee.empID = TeamEmployee.empID)" _
                            & " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" _
                            & " WHERE Team.empID = " & gl_EmpID _
                            & " AND empIsActive = " & BooleanValue(True) _
                            & "" _
                            & " UNION ALL " _
                            & " SELECT Employee.empID,Employee.empName " _
                            & " FROM Employee" _
                            & " WHERE empID = " & gl_EmpID & "" _
                            & " ORDER BY empName ASC "
                Case 9
                    ls_SQL = " SELECT empID, empName " _
                           & " FROM Employee" _
                           & " WHERE empIsActive = " & BooleanValue(True) _
                           & " ORDER BY empName ASC "
            End Select
            ' Blanks the count. wl_empId keeps its old value, but validation reads SelectedValue,
            ' so saving needs a new pick.
            txtNoOfEnquiry.Text = String.Empty
            cboEmployee.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboEmployee.DisplayMember = "empName"
            cboEmployee.ValueMember = "empID"
            ' Index 0 then -1 leaves the combo blank, as in wp_Fill.
            If cboEmployee.Items.Count > 0 Then
                cboEmployee.SelectedIndex = 0
                cboEmployee.SelectedIndex = -1
            End If
            cboEmployee.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    '-------------------------------------------------------------------------
    ' Procedure	:     chkbxSelectAll_CheckedChanged
    ' Description   :   to select or deselct all check box
    '
    '-------------------------------------------------------------------------
    Private Sub chkbxSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxSelectAll.CheckedChanged
        Try
            ' Checked ticks every row now in the grid, and Unchecked unticks them. Indeterminate
            ' changes nothing.
            If chkbxSelectAll.CheckState = CheckState.Checked Then
                For Each row As DataGridViewRow In grdAssginEnquiry.Rows
                    row.Cells(0).Value = True
                Next
            End If
            If chkbxSelectAll.CheckState = CheckState.Unchecked Then
                For Each row As DataGridViewRow In grdAssginEnquiry.Rows
                    row.Cells(0).Value = False
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    '-------------------------------------------------------------------------
    ' Procedure	:     MoreDetailsToolStripMenuItem_Click
    ' Description   :   show the form frmAssignEnquiryMore detail
    '
    '-------------------------------------------------------------------------
    Private Sub MoreDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoreDetailsToolStripMenuItem.Click
        ' The dialog is created before Try and disposed in Finally, even when it is never shown.
        Dim frmEnqMoreDetail As New frmAssignEnquiryMoreDetail
        Try
            ' wl_enqID is above 0 only after a grid cell click. wp_Clear resets it to 0, so a
            ' clear or save needs a new click first.
            If wl_enqID > 0 Then
                frmEnqMoreDetail.SetEnquiryNo = wl_enqID
                frmEnqMoreDetail.ShowDialog()
            Else
                MsgBox("- Data not available. OR " & vbCrLf & "- Please Select Enquiry to see more details", MsgBoxStyle.Information, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            frmEnqMoreDetail.Dispose()
        End Try
    End Sub

End Class
