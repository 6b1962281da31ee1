Option Explicit On
Imports System.ComponentModel

Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form
    Implements IMaster

#Region "Declarations"
#End Region

#Region "Controls"
#End Region

#Region " Interface Control "
    ''' <summary>
    ''' Fills the edit controls from the Employee row whose empID is wl_EmpID, then loads that
    ''' employee's ad hoc teams and ad hoc employees into odt_Team and odt_Employee. It runs after
    ''' grdEmployee_CellClick has called wp_Clear and set wl_EmpID. If no row matches, the controls
    ''' keep whatever they held, but the licence check at the end still runs. Any exception is shown
    ''' in a message box, and the cursor is restored in Finally.
    ''' </summary>
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ls_sql As String
        Dim ldt_TempData As New DataTable
        Dim ll_WantUsers As Integer = 0
        Dim ll_HaveUsers As Integer = 0
        Try
            Me.Cursor = Cursors.WaitCursor

            ls_sql = " SELECT empName," & _
                                    "empAddress," & _
                                    "empTelNo," & _
                                    "empMobileNo," & _
                                    "empEmail," & _
                                    "empLoginID," & _
                                    "empPassword," & _
                                    "empReason_usrcID," & _
                                    "empJoinDate," & _
                                    "empLeaveDate," & _
                                    "empRemarks," & _
                                    "profID," & _
                                    "empIsActive" & _
                      " FROM Employee WHERE empID=" & wl_EmpID

            ' Only the first row of the returned table is read. Every column read below must
            ' appear in this select list.
            ldt_TempData = clsDataStore.Access.FillStatement(ls_sql)

            If ldt_TempData.Rows.Count > 0 Then

                txtName.Text = CStr(IIf(IsDBNull(ldt_TempData.Rows(0)("empName")), "", ldt_TempData.Rows(0)("empName")))
                ' The length test uses the null-safe text box value. A name over 20 characters is
                ' cut to its first 15 and gets "..." added: a 25-character name shows as 18
                ' characters. Names of up to 20 characters show in full.
                If txtName.Text.Length > 20 Then
                    lblDisplay.Text = Mid(CStr(CStr(ldt_TempData.Rows(0)("empName"))), 1, 15)
                    lblDisplay.Text = lblDisplay.Text & "..."
                Else
                    lblDisplay.Text = CStr(ldt_TempData.Rows(0)("empName"))
                End If

                txtAddress.Text = CStr(IIf(IsDBNull(ldt_TempData.Rows(0)("empAddress")), "", ldt_TempData.Rows(0)("empAddress")))
                txtTelNo.Text = CStr(IIf(IsDBNull(ldt_TempData.Rows(0)("empTelNo")), "", ldt_TempData.Rows(0)("empTelNo")))
                txtMobNo.Text = CStr(IIf(IsDBNull(ldt_TempData.Rows(0)("empMobileNo")), "", ldt_TempData.Rows(0)("empMobileNo")))
                txtEmail.Text = CStr(IIf(IsDBNull(ldt_TempData.Rows(0)("empEmail")), "", ldt_TempData.Rows(0)("empEmail")))
                txtLogin.Text = CStr(IIf(IsDBNull(ldt_TempData.Rows(0)("empLoginID")), "", ldt_TempData.Rows(0)("empLoginID")))
                txtPassword.Text = CStr(IIf(IsDBNull(ldt_TempData.Rows(0)("empPassword")), "", ldt_TempData.Rows(0)("empPassword")))

                '*********** Combo Leave Reason ***********
                If IsDBNull(ldt_TempData.Rows(0)("empReason_usrcID")) Then
                    ' -1 stands for a missing leave reason on this combo. Any other value is
                    ' matched against the combo's ValueMember.
                    Me.cboLeaveReason.SelectedValue = -1
                Else
                    Me.cboLeaveReason.SelectedValue = ldt_TempData.Rows(0)("empReason_usrcID")
                End If

                '********** Combo Profile ************
                If IsDBNull(ldt_TempData.Rows(0)("profID")) Then
                    Me.cboProfile.SelectedValue = -1
                Else
                    cboProfile.SelectedValue = ldt_TempData.Rows(0)("profID")
                End If

                ' A missing date still needs a valid Value, so the picker shows today but is left
                ' unchecked. The unchecked state, not the shown date, marks the date as absent.
                If IsDBNull(ldt_TempData.Rows(0)("empJoinDate")) = True Then
                    Me.dtpJoiningDate.Value = Today
                    Me.dtpJoiningDate.Checked = False
                Else
                    Me.dtpJoiningDate.Value = CDate(ldt_TempData.Rows(0)("empJoinDate"))
                    Me.dtpJoiningDate.Checked = True
                End If

                ' Same rule as the joining date: unchecked means no leaving date is stored,
                ' whatever date is displayed.
                If IsDBNull(ldt_TempData.Rows(0)("empLeaveDate")) = True Then
                    Me.dtpLeavingDate.Value = Today
                    Me.dtpLeavingDate.Checked = False
                Else
                    Me.dtpLeavingDate.Value = CDate(ldt_TempData.Rows(0)("empLeaveDate"))
                    Me.dtpLeavingDate.Checked = True
                End If

                If IsDBNull(ldt_TempData.Rows(0)("empRemarks")) Then
                    Me.txtRemarks.Text = ""
                Else
                    Me.txtRemarks.Text = CStr(ldt_TempData.Rows(0)("empRemarks"))
                End If

                ' A null active flag is shown as unchecked, so it reads the same as an inactive
                ' employee.
                If ldt_TempData.Rows(0).IsNull("empIsActive") = True Then
                    Me.chkIsActive.CheckState = CheckState.Unchecked
                Else
                    Me.chkIsActive.Checked = CBool(ldt_TempData.Rows(0)("empIsActive"))
                End If

                Me.txtName.Focus()

                ls_sql = "SELECT AdhocTeam.attID, AdhocTeam.attReportingTo_EmpID, AdhocTeam.tID, Team.tName " & _
                            "FROM AdhocTeam LEFT JOIN Team ON AdhocTeam.tID = Team.tID " & _
                            "WHERE (((AdhocTeam.attReportingTo_EmpID)=" & wl_EmpID & "))"
                ' This overload fills the existing odt_Team built by wp_DataTable instead of
                ' returning a new table. Each row added gets its own ATStaticId from the
                ' auto-increment and IsDeleted False from the column default, so it passes the
                ' grid's row filter.
                clsDataStore.Access.FillStatement(ls_sql, odt_Team)

                ' Column 0 is ATStaticId. It is hidden again here after the grid has been
                ' refilled.
                Me.grdAdhocTeam.Columns(0).Visible = False

                ls_sql = "SELECT AdhocEmployee.ateID, AdhocEmployee.ateReportingTo_EmpID, AdhocEmployee.empID, Employee.empName " & _
                          "FROM AdhocEmployee LEFT JOIN Employee ON AdhocEmployee.empID = Employee.empID " & _
                          "WHERE (((AdhocEmployee.ateReportingTo_EmpID)=" & wl_EmpID & "))"
                ' Same pattern for odt_Employee: the rows go into the table built by wp_DataTable
                ' and are shown through its filtered DefaultView.
                clsDataStore.Access.FillStatement(ls_sql, odt_Employee)

                Me.grdAdhocEmployee.Columns(0).Visible = False

                ' Clears error icons left on the required fields by an earlier failed validation,
                ' so a freshly loaded record starts without marks.
                errProvider.SetError(txtName, "")
                errProvider.SetError(txtLogin, "")
                errProvider.SetError(txtPassword, "")
                errProvider.SetError(Me.cboProfile, "")

            End If
            ' With a licence type set, bw_flag compares active employees with the licensed user
            ' count. Licence 10, 10 active and this employee inactive gives False. If this
            ' employee is active, or only 9 are active, it gives True. Only exact equality is
            ' tested.
            If lg_LicenseType <> 0 Then
                ls_sql = String.Empty
                ls_sql = "SELECT COUNT(empID) FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True)
                ll_HaveUsers = CInt(clsDataStore.Access.GetSingleValue(ls_sql))
                ll_WantUsers = CInt(og_License.NoOfUsers)
                If ll_HaveUsers = ll_WantUsers And (Me.chkIsActive.Checked = False) Then
                    bw_flag = False
                Else
                    bw_flag = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub
#End Region

#Region "Form Events"

    ''' <summary>
    ''' The order matters. Rights are set first, and wp_DataTable must build and bind the ad hoc
    ''' grids before wp_AddtableStyles hides and labels columns by index. An exception on
    ''' grdEmployee inside wp_AddtableStyles would skip styling the two ad hoc grids as well.
    ''' </summary>
    Private Sub frmEmployee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtName.Focus()
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            Me.Cursor = Cursors.WaitCursor
            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_DataTable()
            wp_AddtableStyles()
            txtName.Focus()
            wp_SetControlEdition()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Rights are applied again because a grid click sets toolbar item 2 from the modify right.
    ''' This call returns item 2 to the state set by the add right for a new record.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()
            wp_CheckRightsOnLoad()
            grdEmployee.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Moving focus off the control being edited makes it raise its leave and validation
            ' events before wp_Save reads the form.
            txtRemarks.Focus()
            wp_Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim col As New Collection
        Try
            ' Employee ID 1 is refused outright before any confirmation is asked.
            If wl_EmpID = 1 Then
                MsgBox("User Admin can not be deleted", MsgBoxStyle.Information, "EQMS")
            Else
                ' A positive ID means a record has been loaded from the grid. It is 0 before any
                ' record is picked and after the form closes.
                If (wl_EmpID > 0 And wl_EmpID <> 1) Then
                    If MessageBox.Show("Are you sure you want to Delete this record ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                        ' Each query counts rows in another table that refer to this employee. The
                        ' collection is passed to CanDeleteStatements, and wp_Delete runs only
                        ' when that returns True.
                        col.Add(" SELECT COUNT(1) FROM Team WHERE empID=" & wl_EmpID)
                        col.Add(" SELECT COUNT(1) FROM TeamEmployee WHERE empID = " & wl_EmpID)
                        col.Add(" SELECT COUNT(1) FROM Enquiry WHERE empID = " & wl_EmpID)
                        col.Add(" SELECT COUNT(1) FROM Followup WHERE empID =" & wl_EmpID)
                        col.Add(" SELECT COUNT(1) FROM AdhocEmployee WHERE empID=" & wl_EmpID)
                        If clsDataStore.Access.CanDeleteStatements(col) Then
                            wp_Delete()
                        Else
                            MsgBox("Data Already Use In Either" & vbCrLf & " - Team " & vbCrLf & " - Team Employee" & vbCrLf & " - Enquiry " & vbCrLf & " - Adhoc Employee" & vbCrLf & " Cannot Delete this Record!!!", MsgBoxStyle.Information, Nothing)
                        End If
                    End If
                Else
                    MsgBox("Select the Record to Delete!!!", MsgBoxStyle.Exclamation, "EQMS")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub frmEmployee_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try

            ' Resetting the ID and clearing the shared ObjectForm reference lets the opener create
            ' a new instance next time, as btnAddProfile_Click does for the profile form.
            wl_EmpID = 0
            ObjectForm.ObjFrmEmployee = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

#End Region

#Region "Form's SearchGrid"
    ''' <summary>
    ''' Rights are checked before the empty-grid exit, so toolbar item 2 follows the modify right
    ''' whenever a cell is clicked.
    ''' </summary>
    Private Sub grdEmployee_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEmployee.CellClick
        Try
            wp_CheckRightsOnGridClick()
            If grdEmployee.Rows.Count = 0 Then
                Exit Sub
            End If
            If grdEmployee.RowCount > 0 Then
                wp_Clear()
                ' Column 0 is the hidden empID, because every query that fills grdEmployee selects
                ' empID first. wp_Clear runs first so that values from the previous record cannot
                ' remain in fields that wp_Retrieve leaves untouched.
                wl_EmpID = CInt(grdEmployee(0, grdEmployee.CurrentRow.Index).Value)
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")

        End Try
    End Sub
#End Region

#Region "Searching"
    ''' <summary>
    ''' Builds a filter only from the search boxes that have text. If both are empty, the base query
    ''' returns every employee. If either box fails HasSpecialChr, that box gets an error mark and
    ''' no search runs. Single quotes are doubled so the text stays inside its SQL string literal;
    ''' for example, name "an" adds a contains condition on empName.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim ls_Sql As String
        Dim lo_conditionBuilder As New ClsConditionBuilder
        Try
            Me.Cursor = Cursors.WaitCursor
            ls_Sql = "SELECT empID, empName, empAddress, empMobileNo, empEmail FROM Employee"
            lo_conditionBuilder.BaseQuery = ls_Sql

            If txtSearchName.Text <> "" Then
                If HasSpecialChr(txtSearchName.Text) Then
                    errProvider.SetError(txtSearchName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                Else
                    errProvider.SetError(txtSearchName, "")
                    lo_conditionBuilder.Add("empName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchName.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                errProvider.SetError(txtSearchName, "")
            End If

            If txtSearchMobile.Text <> "" Then
                If HasSpecialChr(txtSearchMobile.Text) Then
                    errProvider.SetError(txtSearchMobile, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                Else
                    errProvider.SetError(txtSearchMobile, "")
                    lo_conditionBuilder.Add("empMobileNo", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchMobile.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                errProvider.SetError(txtSearchMobile, "")
            End If

            ' The sort clause is added after GetQuery, so it follows any WHERE clause the builder
            ' has produced.
            ls_Sql = lo_conditionBuilder.GetQuery()
            ls_Sql = ls_Sql + " Order by empName"
            wp_FillSearchData(ls_Sql)
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        Finally
            ls_Sql = Nothing
            lo_conditionBuilder = Nothing
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Dim ls_sql As String
        Try

            Me.Cursor = Cursors.WaitCursor
            ' The select list matches the one in btnSearch_Click, so the column indexes used by
            ' wp_AddtableStyles fit both result sets.
            ls_sql = " SELECT empID, empName, empAddress, empMobileNo, empEmail " & _
                      " FROM Employee ORDER BY empName"
            grdEmployee.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            wp_AddtableStyles()
            grdEmployee.ClearSelection()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub
#End Region

#Region "Error Provider"
    ''' <summary>
    ''' Typing in a required field clears that field's error mark and also the profile mark. The
    ''' same pair is cleared by the login and password handlers.
    ''' </summary>
    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        Try
            Me.errProvider.SetError(Me.cboProfile, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
        Me.errProvider.SetError(Me.txtName, "")
    End Sub

    Private Sub txtLogin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLogin.TextChanged
        Try
            Me.errProvider.SetError(Me.cboProfile, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
        Me.errProvider.SetError(Me.txtLogin, "")
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        Try
            Me.errProvider.SetError(Me.cboProfile, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
        Me.errProvider.SetError(Me.txtPassword, "")
    End Sub

    Private Sub cboProfile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProfile.SelectedIndexChanged
        Try
            Me.errProvider.SetError(Me.cboProfile, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub dtpLeavingDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpLeavingDate.ValueChanged
        Try
            Me.errProvider.SetError(Me.dtpLeavingDate, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

#End Region

#Region "Adhoc Team"

    ''' <summary>
    ''' The dialog gets odt_Team itself, not a copy, because DataTable is a reference type. Rows it
    ''' adds to that table appear in grdAdhocTeam through the bound, filtered view when the dialog
    ''' closes.
    ''' </summary>
    Private Sub btnAddTeam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddTeam.Click
        Dim ofrm As New frmAdhocTeam

        Try
            ofrm.StaticID = 0
            ofrm.odt_TeamName = Me.odt_Team
            ofrm.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub btnDeleteTeam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteTeam.Click
        Dim ll_AtStaticID As Long
        Dim lo_datarow As DataRow
        Dim aRow() As DataRow
        Try
            ' RowCount counts only the visible rows. Once every row is flagged deleted and
            ' filtered out, this message is shown.
            If Me.grdAdhocTeam.RowCount = 0 Then
                MsgBox(" Please Select A record To Delete.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' The grid cell holds the table's primary key, so that key is used for the lookup
            ' below.
            ll_AtStaticID = CLng(grdAdhocTeam.CurrentRow.Cells("AtStaticId").Value)

            ' The row is flagged rather than removed, so it stays in odt_Team, and the IsDeleted
            ' row filter drops it from the grid. If Find returns no row, the indexer throws and
            ' the Catch block shows the message.
            Me.odt_Team.Rows.Find(ll_AtStaticID)("IsDeleted") = True

            'Find Child Rows Of TeamMember
            aRow = Me.odt_Team.Select("AtStaticId =" & ll_AtStaticID)
            For Each lo_datarow In aRow
                lo_datarow("ISDeleted") = True
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub


#End Region

#Region "Adhoc Employee"

    ''' <summary>
    ''' As with teams, odt_Employee is handed over by reference, so rows the dialog adds show at
    ''' once in grdAdhocEmployee.
    ''' </summary>
    Private Sub btnAddEmployee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddEmployee.Click
        Dim ofrm As New frmAdhocEmployee
        Try
            ofrm.StaticID = 0
            ofrm.odt_EmployeeName = Me.odt_Employee
            ofrm.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub btnDeleteEmployee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteEmployee.Click
        Dim ll_AtStaticID As Long
        Dim lo_datarow As DataRow
        Dim aRow() As DataRow
        Try
            If Me.grdAdhocEmployee.RowCount = 0 Then
                MsgBox(" Please Select A record To Delete.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' This reads the primary key of the selected row. The row is then flagged as deleted
            ' and hidden by the row filter, as in btnDeleteTeam_Click.
            ll_AtStaticID = CLng(grdAdhocEmployee.CurrentRow.Cells("AtStaticId").Value)

            Me.odt_Employee.Rows.Find(ll_AtStaticID)("IsDeleted") = True

            'Find Child Rows Of Adhoc Employee
            aRow = Me.odt_Employee.Select("AtStaticId =" & ll_AtStaticID)
            For Each lo_datarow In aRow
                lo_datarow("ISDeleted") = True
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' ObjectForm keeps one profile form at a time. A new instance is created as an MDI child of
    ''' ow_Main only when none exists; otherwise the open one gets focus.
    ''' </summary>
    Private Sub btnAddProfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddProfile.Click
        Try
            If IsNothing(ObjectForm.ObjFrmProfileRights) Then
                ObjectForm.ObjFrmProfileRights = New frmProfileRights
                ObjectForm.ObjFrmProfileRights.MdiParent = ow_Main
                ObjectForm.ObjFrmProfileRights.Show()
            Else
                ObjectForm.ObjFrmProfileRights.Focus()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub btnProfileRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProfileRefresh.Click
        Try
            Dim ls_Sql As String
            ls_Sql = "SELECT profID,profName FROM Profile"
            ' Reloads the profiles, for example after one has been added through btnAddProfile.
            cboProfile.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            cboProfile.DisplayMember = "profName"
            cboProfile.ValueMember = "profID"
            ' The index ends at -1, so no profile is preselected after a refresh, and the user
            ' must choose one again. The change also raises cboProfile_SelectedIndexChanged, which
            ' clears the profile error mark.
            If cboProfile.Items.Count > 0 Then
                cboProfile.SelectedIndex = 0
                cboProfile.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub btnAddLeaveReason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLeaveReason.Click
    End Sub

    ''' <summary>
    ''' When a record is picked from the grid, toolbar item 2 follows the modify right instead of
    ''' the add right that wp_CheckRightsOnLoad used. A profile ID of -1 leaves the toolbar
    ''' untouched, as on load.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            'CHECK RIGHTS FOR CONTROLS ON GRID ITEM CLICK  
            If ObjectForm.gl_ProfileID = -1 Then
                Exit Sub
            Else
                If bw_Modify = True Then
                    Me.TlStrip.Items.Item(2).Enabled = True
                ElseIf bw_Modify = False Then
                    Me.TlStrip.Items.Item(2).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

End Class
