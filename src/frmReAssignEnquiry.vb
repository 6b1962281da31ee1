' Moves open enquiries from one employee to another: the user picks a source employee, ticks rows
' in a grid of that employee's enquiries with status 0, picks a target employee and may add a
' reason, and saving rewrites each ticked enquiry's owner and records a history row. wl_ModID, set
' through LoadReAssign before the form loads, chooses between team scope (48) and organization
' scope (12). The scope picks which module rights gate the toolbar, the window title and which
' employees the combos list. Load checks rights, fills both combos, adjusts controls for the
' edition and binds an empty grid so its columns can be styled. Picking a source employee reloads
' the grid, and the refresh and ex-employee controls reload the combos and clear the selection.
Imports System.Windows.Forms.ToolTip
Public Class frmReAssignEnquiry
    Implements ITransaction
    'Local varibale For ReAssignEnquiry Table
    Private dt_Enquiry As DataTable
    Private wl_EnqID As Long
    ''Local variables to store the rights of the Employee for this form.
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean
    ''' <summary>
    ''' Module ID that drives every scope decision; only 48 and 12 are handled, so any other value
    ''' leaves the title unchanged, the rights call unmade and the employee queries empty.
    ''' </summary>
    Private wl_ModID As Long

    ''' <summary>
    ''' Callers set this before the form loads, because the Load handler reads wl_ModID at once to
    ''' check rights and build the employee lists.
    ''' </summary>
    Public Property LoadReAssign() As Long
        Get
            Return wl_ModID
        End Get
        Set(ByVal value As Long)
            wl_ModID = value
        End Set
    End Property

    ''' <summary>
    ''' All three checks run even after one fails, so every offending control gets its error mark;
    ''' when both combos are empty, focus ends on the To combo because it is checked last.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements EQMS.ITransaction.wf_Isvalid
        Dim bl_IsValid As Boolean = False
        Dim wl_chkBoxCount As Boolean = False
        Try
            bl_IsValid = True
            ' Once a combo's SelectedIndex is -1 its SelectedValue is Nothing, so this catches the
            ' state that wp_Clear and the fill routines leave behind.
            If cboEmpolyeeFrom.SelectedValue = Nothing Then
                bl_IsValid = False
                errProvider.SetError(cboEmpolyeeFrom, "Select a Employee.")
                cboEmpolyeeFrom.Focus()
            Else
                errProvider.SetError(cboEmpolyeeFrom, "")
            End If

            If cboEmployeeTo.SelectedValue = Nothing Then
                bl_IsValid = False
                errProvider.SetError(cboEmployeeTo, "Select a Employee.")
                cboEmployeeTo.Focus()
            Else
                errProvider.SetError(cboEmployeeTo, "")
            End If

            'Check if any record is selected in grid or not
            'to check if any check box checked on grid to assign enquiry to selected employee 

            For Each GRow As DataGridViewRow In grdEnquiry.Rows
                ' Column 0 is the tick column that wp_AddTableStyles names "Select"; the scan
                ' stops at the first ticked row because one is enough to pass.
                If GRow.Cells(0).Value = True Then
                    wl_chkBoxCount = True
                    Exit For
                End If
            Next
            If wl_chkBoxCount = False Then
                bl_IsValid = False
                errProvider.SetError(grdEnquiry, "Select a record to Assign.")
            Else
                errProvider.SetError(grdEnquiry, "")
            End If


            If bl_IsValid = True Then
                errProvider.SetError(cboEmpolyeeFrom, "")
                errProvider.SetError(grdEnquiry, "")
                errProvider.SetError(cboEmployeeTo, "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Return bl_IsValid
    End Function

    Public Sub wp_Add() Implements EQMS.ITransaction.wp_Add
    End Sub

    ''' <summary>
    ''' Resets the inputs without reloading the combo lists; setting SelectedIndex in code does not
    ''' raise SelectionChangeCommitted, so the grid is not reloaded by these resets.
    ''' </summary>
    Public Sub wp_Clear() Implements EQMS.ITransaction.wp_Clear
        Try
            txtReason.Text = ""
            chkExEmployee.Checked = False
            ' Runs before the grid is unbound, so the select-all handler clears the ticks on the
            ' rows that are still bound.
            chkbxSelectAll.Checked = False
            grdEnquiry.DataSource = Nothing
            errProvider.SetError(cboEmployeeTo, "")
            errProvider.SetError(cboEmpolyeeFrom, "")
            errProvider.SetError(grdEnquiry, "")
            ' The count guard matters because setting SelectedIndex to 0 on an empty list throws;
            ' selecting the first item and then -1 leaves the combo bound with nothing chosen.
            If cboEmpolyeeFrom.Items.Count > 0 Then
                cboEmpolyeeFrom.SelectedIndex = 0
                cboEmpolyeeFrom.SelectedIndex = -1
            End If
            If cboEmployeeTo.Items.Count > 0 Then
                cboEmployeeTo.SelectedIndex = 0
                cboEmployeeTo.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Public Sub wp_Delete() Implements EQMS.ITransaction.wp_Delete
    End Sub

    Public Sub wp_Edit() Implements EQMS.ITransaction.wp_Edit
    End Sub

    Public Sub wp_Fill() Implements EQMS.ITransaction.wp_Fill
        ' Only the two employee combos are filled here; the grid is filled once a source employee
        ' is picked.
        wp_FillEmployee()

    End Sub
    Public Sub wp_Retrieve() Implements EQMS.ITransaction.wp_Retrieve
    End Sub

    ''' <summary>
    ''' Sets the window title for the scope and enables toolbar items 0 and 2 and the two
    ''' add-employee buttons from the profile's rights.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Dim lb_CanView As Boolean
        Dim ls_SQLString As String
        Try

            If ObjectForm.gl_ProfileID <> -1 Then
                ' The module ID passed for rights is the same value as wl_ModID, so team and
                ' organization re-assignment can be granted separately.
                Select Case wl_ModID
                    Case 48
                        Call modLogin.wf_CheckModuleRights(48, bw_Add, bw_Modify, bw_Delete)
                        Me.Text = "Team Re Assign Enquiry"
                    Case 12
                        Call modLogin.wf_CheckModuleRights(12, bw_Add, bw_Modify, bw_Delete)
                        Me.Text = "Organization Re Assign Enquiry"
                End Select

                'Disabling New and Save buttons on Tool strip if User doesn't have rights to add enquiry
                If bw_Add = False Then
                    TlStrip.Items(0).Enabled = False
                    TlStrip.Items(2).Enabled = False
                ElseIf bw_Add = True Then
                    TlStrip.Items(0).Enabled = True
                    TlStrip.Items(2).Enabled = True
                End If

                ' Worked case: Add True and Modify False enables item 2 in the block above,
                ' matches neither branch here, and so leaves item 2 enabled; only both False
                ' disables it.
                If bw_Modify = False And bw_Add = False Then
                    TlStrip.Items(2).Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then
                    TlStrip.Items(2).Enabled = True
                End If

                '-------- Settings rights for Employee Add button on Assign Enquiry From Employee Name
                ls_SQLString = "SELECT prCanView FROM ProfileRights " & _
                               "WHERE modID = " & 2 & _
                               " AND profID = " & ObjectForm.gl_ProfileID

                lb_CanView = CBool(clsDataStore.Access.GetSingleValue(ls_SQLString))

                If lb_CanView = True Then
                    btnAddFromEmployee.Enabled = True
                    btnAddToEmployee.Enabled = True
                Else
                    btnAddFromEmployee.Enabled = False
                    btnAddToEmployee.Enabled = False

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub
    ''' <summary>
    ''' Needs a bound grid with at least six columns, so it is always called after wp_FillGrdEnquiry
    ''' or wp_GiveHeaderNameToGrid binds a DataSource.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdEnquiry
                .Columns(0).HeaderText = "Select"
                .Columns(0).Resizable = DataGridViewTriState.False
                .Columns(0).Width = 50
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' The names "Select" and "EnqID" set here are the keys btnSave_Click uses to read
                ' the tick and the enquiry number from each row.
                .Columns(0).Name = "Select"

                .Columns(1).HeaderText = "Enquiry No."
                .Columns(1).ReadOnly = True
                .Columns(1).Resizable = DataGridViewTriState.False
                .Columns(1).Width = 90
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).Name = "EnqID"

                .Columns(2).HeaderText = "Enquiry Date"
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.False
                .Columns(2).Width = 100
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Edition 2 hides the enquiry time column instead of styling it.
                Select Case lg_Edition
                    Case 2
                        .Columns(3).Visible = False
                    Case Else
                        .Columns(3).HeaderText = "Enquiry Time"
                        .Columns(3).ReadOnly = True
                        .Columns(3).Resizable = DataGridViewTriState.False
                        .Columns(3).Width = 100
                        .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select



                .Columns(4).HeaderText = "Customer Name"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.False
                .Columns(4).Width = 120
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).HeaderText = "Employee Name"
                .Columns(5).ReadOnly = True
                .Columns(5).Resizable = DataGridViewTriState.False
                .Columns(5).Width = 120
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try


    End Sub
    ''' <summary>
    ''' Team scope lists the active members of teams whose Team.empID is the signed-in employee,
    ''' plus the signed-in employee by UNION ALL without the active filter; organization scope lists
    ''' every active employee.
    ''' </summary>
    Private Sub wp_FillEmployee()
        Dim ls_sql As String
        Try
            ls_sql = ""
            Select Case wl_ModID
                Case 48
                    ls_sql = "SELECT DISTINCT(Employee.empID)," & _
                             "empName " & _
                             " FROM (Employee " & _
                             " LEFT JOIN TeamEmployee ON Employee.empID = TeamEmployee.empID) " & _
                             " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                             " WHERE Team.empID = " & ObjectForm.gl_EmpID & "" & _
                             " AND empIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                             " UNION ALL " & _
                             " SELECT Employee.empID,Employee.empName " & _
                             " FROM Employee" & _
                             " WHERE empID = " & ObjectForm.gl_EmpID & "" & _
                             " ORDER BY empName ASC "
                Case 12
                    ls_sql = "SELECT empID, empName " & _
                             "FROM Employee " & _
             " WHERE empIsActive = " & ClsValueParser.BooleanValue(True) & _
                             " ORDER BY empName"
            End Select
            ' Each combo gets its own DataTable from a separate query; two combos bound to one
            ' table would share a currency manager, so picking in one would move the other.
            cboEmpolyeeFrom.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboEmpolyeeFrom.DisplayMember = "EmpName"
            cboEmpolyeeFrom.ValueMember = "EmpId"

            cboEmployeeTo.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboEmployeeTo.DisplayMember = "EmpName"
            cboEmployeeTo.ValueMember = "EmpId"
            ' Starts both combos with nothing chosen so wf_Isvalid forces a deliberate pick.
            If cboEmpolyeeFrom.Items.Count > 0 Then
                cboEmpolyeeFrom.SelectedIndex = 0
                cboEmpolyeeFrom.SelectedIndex = -1

            End If
            If cboEmployeeTo.Items.Count > 0 Then
                cboEmployeeTo.SelectedIndex = 0
                cboEmployeeTo.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    ''' <summary>
    ''' Loads the source employee's enquiries with enqStatus_syscID 0, newest first, and keeps the
    ''' table in dt_Enquiry so chkExEmployee_CheckedChanged can empty it later.
    ''' </summary>
    Private Sub wp_FillGrdEnquiry()
        Try
            Dim ls_Sql As String = String.Empty

            ' FormatTimeField renders enqTime as hours and minutes joined by a colon, which
            ' becomes the grid's time column.
            ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, Employee.empName" & _
                     " FROM Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID" & _
                     " WHERE  Enquiry.empID=" & cboEmpolyeeFrom.SelectedValue & " AND Enquiry.enqStatus_syscID=0 ORDER BY Enquiry.EnqId DESC"

            dt_Enquiry = clsDataStore.Access.FillStatement(ls_Sql)

            grdEnquiry.DataSource = dt_Enquiry
            ' Removes the default highlight of the first row after binding.
            grdEnquiry.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If ObjectForm.gl_ProfileID <> -1 Then
                'Disabling the Tool Strip buttons if the user doesn't have rights to Save and Delete Enquiry.
                'While The Rights of Employee will differ accroding to their Profile, if enquiry is already added
                'only modified rights are applicable.
                If bw_Modify = True Then
                    'User has Permission to modify, So Enabling Save Tool Strip.
                    TlStrip.Items(2).Enabled = True
                ElseIf bw_Modify = False Then
                    'User has no rights to Modify So Disabling Save Tool Strip.
                    TlStrip.Items(2).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub
    ''' <summary>
    ''' WHERE 1 &lt;&gt; 1 returns no rows but the same columns as the real query, so the grid gets
    ''' its column set and wp_AddTableStyles can style it before any employee is chosen.
    ''' </summary>
    Private Sub wp_GiveHeaderNameToGrid()
        Try
            Dim ls_Sql As String = String.Empty

            ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.enqName, Employee.empName FROM Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID WHERE 1 <> 1"
            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            wp_AddTableStyles()
            ls_Sql = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    ''' <summary>
    ''' Order matters: rights set the title and the rights flags, wp_Fill builds the combos from
    ''' wl_ModID, and the empty grid is bound last; the Finally restores the cursor even when a step
    ''' throws.
    ''' </summary>
    Private Sub frmReAssignEnquiry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            Me.Cursor = Cursors.WaitCursor
            'Call the function to check rights 
            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_SetControlEdition()
            wp_GiveHeaderNameToGrid()
            cboEmpolyeeFrom.Focus()
            ' The New button is hidden here.
            btnNew.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
       
    End Sub

    ''' <summary>
    ''' Clearing the shared reference lets the next request create a fresh instance, the same
    ''' Nothing test used for the employee form below.
    ''' </summary>
    Private Sub frmReAssignEnquiry_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            wl_EnqID = 0
            ObjectForm.ObjFrmReAssignEnquiry = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' This event fires only when the user picks an item, not when code changes SelectedIndex, so
    ''' the programmatic resets elsewhere do not trigger a grid reload.
    ''' </summary>
    Private Sub cboEmpolyeeFrom_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEmpolyeeFrom.SelectionChangeCommitted
        Try
            Me.Cursor = Cursors.WaitCursor
          
            wp_FillGrdEnquiry()
            ' Rebinding regenerates the grid columns, so the headers, widths and the "Select" and
            ' "EnqID" names are applied again.
            wp_AddTableStyles()
            ' Unticking select-all keeps it consistent with the freshly loaded, unticked rows.
            chkbxSelectAll.Checked = False
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()
            wp_GiveHeaderNameToGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try


    End Sub


    ''' <summary>
    ''' Each ticked row is its own transaction of owner update plus history insert. Example: with
    ''' three ticked rows and a failure on the second insert, row 1 stays committed, the Catch rolls
    ''' back the open transaction for row 2, and row 3 is never reached.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'This object Transaction will handle transaction
        Dim ls_SQLString As String = String.Empty
        Dim tnx As New clsDataStore.Access.Transaction
        Try
            ' Moving focus off the grid first lets a tick still being edited in the grid be
            ' committed before the rows are read.
            cboEmpolyeeFrom.Focus()
            If wf_Isvalid() Then
                If Not IsNothing(cboEmployeeTo.SelectedValue) And Not IsNothing(cboEmpolyeeFrom.SelectedValue) Then
                    For Each GRow As DataGridViewRow In grdEnquiry.Rows
                        If GRow.Cells("Select").Value = True Then 'If the Check Box is True in grid means Enquiry is selected and 
                            ' we have to re itterate the enquiry
                            'begin the transaction
                            tnx.BeginTransaction()
                            ' The enquiry number comes from the column that wp_AddTableStyles
                            ' named "EnqID".
                            tnx.UpdateStatement("UPDATE Enquiry SET EmpID=" & cboEmployeeTo.SelectedValue & " WHERE EnqID=" & GRow.Cells("EnqID").Value)
                            ' The date is written as yyyy-MM-dd, and apostrophes in the reason are
                            ' doubled so the SQL literal stays intact; for example O'Brien is
                            ' written as 'O''Brien'.
                            tnx.InsertStatement("INSERT INTO EnquiryReassignHistory (erhDate,enqID,empID_From,empID_To,erhReason) " & _
                                                "VALUES ('" & Format(Now.Date, "yyyy-MM-dd") & "'," & GRow.Cells("EnqID").Value & "," & cboEmpolyeeFrom.SelectedValue & "," & cboEmployeeTo.SelectedValue & ",'" & txtReason.Text.Replace("'", "''") & "')")

                            tnx.CommitTransaction()
                        End If

                    Next

                    ' Reloading the grid for the same source employee drops the moved enquiries,
                    ' since they now belong to the target employee.
                    MsgBox("Enquiry is Re Assign From  " & cboEmpolyeeFrom.Text & "  To  " & cboEmployeeTo.Text, MsgBoxStyle.Information, "EQMS")
                    wl_EnqID = 0
                    wp_FillGrdEnquiry()
                    wp_AddTableStyles()
                    wp_CheckRightsOnLoad()
                    ' Only the To combo is reset; the From employee stays selected so more of
                    ' their enquiries can be moved.
                    If cboEmployeeTo.Items.Count > 0 Then
                        cboEmployeeTo.SelectedIndex = 0
                        cboEmployeeTo.SelectedIndex = -1

                    End If
                    chkbxSelectAll.Checked = False
                    'check which all rights user in available for the concerning MDI Child Form and accordingly make buttons Enable or Disable.
                    'Dim Buttons disbalign or enable according to rights selected in Profile Window.
                    wp_CheckRightsOnLoad()
                    txtReason.Text = ""
                    errProvider.SetError(cboEmpolyeeFrom, "")
                    errProvider.SetError(grdEnquiry, "")
                    errProvider.SetError(cboEmployeeTo, "")
                Else
                    errProvider.SetError(cboEmployeeTo, "Please select Assign To Employee Name")

                End If


            End If
        Catch ex As Exception
            tnx.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            'close button's click event
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Private Sub grdEnquiry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEnquiry.CellClick
    End Sub

    ''' <summary>
    ''' Opens the single shared employee form as an MDI child, or focuses it when it is already
    ''' open; new employees appear in the combos only after the matching refresh button is used.
    ''' </summary>
    Private Sub btnAddFromEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFromEmployee.Click
        Try
            If IsNothing(ObjectForm.ObjFrmEmployee) Then
                ObjectForm.ObjFrmEmployee = New frmEmployee
                ObjectForm.ObjFrmEmployee.MdiParent = BasCommon.ow_Main
                ObjectForm.ObjFrmEmployee.Show()
            Else
                ObjectForm.ObjFrmEmployee.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    ''' <summary>
    ''' Reloading the From list clears its selection, so the grid is unbound and rebound empty, and
    ''' the To selection is cleared to match.
    ''' </summary>
    Private Sub btnRefreshFromEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshFromEmployee.Click
        Try
            wp_RefreshCombo(1)
            grdEnquiry.DataSource = Nothing
            wp_GiveHeaderNameToGrid()
            If cboEmployeeTo.Items.Count > 0 Then
                cboEmployeeTo.SelectedIndex = 0
                cboEmployeeTo.SelectedIndex = -1
            End If
            cboEmpolyeeFrom.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    ''' <summary>
    ''' Shares the employee form instance with the From side, so both buttons open or focus the same
    ''' window.
    ''' </summary>
    Private Sub btnAddToEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToEmployee.Click
        Try
            If IsNothing(ObjectForm.ObjFrmEmployee) Then
                ObjectForm.ObjFrmEmployee = New frmEmployee
                ObjectForm.ObjFrmEmployee.MdiParent = BasCommon.ow_Main
                ObjectForm.ObjFrmEmployee.Show()
            Else
                ObjectForm.ObjFrmEmployee.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try


    End Sub


    ''' <summary>
    ''' Reloads only the To list, leaving the source employee and the grid untouched.
    ''' </summary>
    Private Sub btnRefreshToEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshToEmployee.Click
        Try
            wp_RefreshCombo(2)
            cboEmployeeTo.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub
    ''' <summary>
    ''' number 1 reloads the From combo and 2 the To combo, and any other value builds the query but
    ''' binds nothing; the queries match wp_FillEmployee, so scope changes must be made in both
    ''' places.
    ''' </summary>
    Private Sub wp_RefreshCombo(ByVal number As Short)
        Dim ls_Sql As String = ""
        Try
           
            Select Case wl_ModID
                Case 48
                    ' DISTINCT lists an employee on more than one of the leader's teams once.
                    ls_Sql = "SELECT " & _
                             "DISTINCT(Employee.empID)," & _
                             "empName " & _
                             " FROM (Employee " & _
                             " LEFT JOIN TeamEmployee ON Employee.empID = TeamEmployee.empID) " & _
                             " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                             " WHERE Team.empID = " & ObjectForm.gl_EmpID & "" & _
                             " AND empIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                             " UNION ALL " & _
                             " SELECT Employee.empID,Employee.empName " & _
                             " FROM Employee" & _
                             " WHERE empID = " & ObjectForm.gl_EmpID & "" & _
                             " ORDER BY empName ASC "
                Case 12
                    ls_Sql = " SELECT empID, empName FROM Employee " & _
             " WHERE empIsActive = " & ClsValueParser.BooleanValue(True) & _
             " ORDER BY empName"
            End Select
          

            Select Case number
                Case 1
                        cboEmpolyeeFrom.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
                        cboEmpolyeeFrom.DisplayMember = "empName"
                        cboEmpolyeeFrom.ValueMember = "empID"
                    If cboEmpolyeeFrom.Items.Count > 0 Then
                        cboEmpolyeeFrom.SelectedIndex = 0
                        cboEmpolyeeFrom.SelectedIndex = -1
                    End If
                Case 2

                        cboEmployeeTo.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
                        cboEmployeeTo.DisplayMember = "empName"
                        cboEmployeeTo.ValueMember = "empID"
                    If cboEmployeeTo.Items.Count > 0 Then
                        cboEmployeeTo.SelectedIndex = 0
                        cboEmployeeTo.SelectedIndex = -1
                    End If
            End Select 

           
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub
    ''' <summary>
    ''' Ticking includes inactive employees in the From list only; the To list keeps its active-only
    ''' query, so enquiries can be moved away from ex-employees but not to them.
    ''' </summary>
    Private Sub chkExEmployee_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExEmployee.CheckedChanged
        Dim ls_Sql As String = ""
        Try
           
            If chkExEmployee.Checked = True Then
                Select Case wl_ModID
                    Case 48
                        ls_Sql = "SELECT " & _
                                 "Employee.empID," & _
                                 "empName " & _
                                 " FROM (Employee " & _
                                 " LEFT JOIN TeamEmployee ON Employee.empID = TeamEmployee.empID) " & _
                                 " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                                 " WHERE Team.empID = " & ObjectForm.gl_EmpID & "" & _
                                 " UNION ALL " & _
                                 " SELECT Employee.empID,Employee.empName " & _
                                 " FROM Employee" & _
                                 " WHERE empID = " & ObjectForm.gl_EmpID & "" & _
                                 " ORDER BY empName ASC "
                    Case 12
                        ls_Sql = "SELECT empID, empName FROM Employee" & _
                        " ORDER BY empName"
                End Select
                cboEmpolyeeFrom.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
                cboEmpolyeeFrom.DisplayMember = "EmpName"
                cboEmpolyeeFrom.ValueMember = "EmpId"
            End If
            If chkExEmployee.Checked = False Then
                Select Case wl_ModID
                    Case 48
                        ls_Sql = "SELECT " & _
                                 "Employee.empID," & _
                                 "empName " & _
                                 " FROM (Employee " & _
                                 " LEFT JOIN TeamEmployee ON Employee.empID = TeamEmployee.empID) " & _
                                 " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                                 " WHERE Team.empID = " & ObjectForm.gl_EmpID & "" & _
                                 " AND empIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                                 " UNION ALL " & _
                                 " SELECT Employee.empID,Employee.empName " & _
                                 " FROM Employee" & _
                                 " WHERE empID = " & ObjectForm.gl_EmpID & "" & _
                                 " ORDER BY empName ASC "
                    Case 12
                        ls_Sql = "SELECT empID, empName " & _
                                 "FROM Employee " & _
                                 " WHERE empIsActive = " & ClsValueParser.BooleanValue(True) & _
                                 " ORDER BY empName"
                End Select
                cboEmpolyeeFrom.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
                cboEmpolyeeFrom.DisplayMember = "EmpName"
                cboEmpolyeeFrom.ValueMember = "EmpId"

            End If
            ' dt_Enquiry is still Nothing before any source employee has been picked; clearing its
            ' rows empties the bound grid but keeps its columns.
            If Not IsNothing(dt_Enquiry) Then
                dt_Enquiry.Clear()
            End If
            ' Both selections are reset because the From list was rebuilt and any earlier pick no
            ' longer matches the grid.
            If cboEmployeeTo.Items.Count > 0 Then
                cboEmployeeTo.SelectedIndex = 0
                cboEmployeeTo.SelectedIndex = -1
            End If
            If cboEmpolyeeFrom.Items.Count > 0 Then
                cboEmpolyeeFrom.SelectedIndex = 0
                cboEmpolyeeFrom.SelectedIndex = -1

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    ''' <summary>
    ''' Only the Checked and Unchecked states act, so an Indeterminate state changes nothing; the
    ''' fill routines set this box to False, which runs the Unchecked loop over the new rows.
    ''' </summary>
    Private Sub chkbxSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxSelectAll.CheckedChanged

        Try
            If chkbxSelectAll.CheckState = CheckState.Checked Then
                For Each GRow As DataGridViewRow In grdEnquiry.Rows
                    GRow.Cells(0).Value = True
                Next
            End If

            If chkbxSelectAll.CheckState = CheckState.Unchecked Then
                For Each GRow As DataGridViewRow In grdEnquiry.Rows
                    GRow.Cells(0).Value = False
                Next
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    'Set control edition.
    Private Sub wp_SetControlEdition()
        ' Called once from Load; a second call would append the scope suffix to lblQuoDet a second
        ' time.
        Dim Edition As Long
        Try
            'Get edition
            Edition = lg_Edition

            'Hide controls not used in this edition.
            If Edition = 1 Then
                chkExEmployee.Visible = False
            End If

            ' The label suffix shows which scope is active, matching the window title set in
            ' wp_CheckRightsOnLoad.
            Select Case wl_ModID
                Case 48
                    lblQuoDet.Text = lblQuoDet.Text & " (Team)"
                Case 12
                    lblQuoDet.Text = lblQuoDet.Text & " (Organization)"
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
