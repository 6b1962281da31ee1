''' <summary>
''' Maintains access profiles and their per-module rights: the upper grid lists profiles and the
''' lower grid lists every active module of the current edition with seven permission flags for the
''' selected profile. Clicking a profile sets lw_profID, and Save either inserts or updates
''' depending on whether lw_profID is 0. Add and Edit write the profile row and all its rights rows
''' through the shared oSQLTrans inside one transaction, rolling back if any statement throws. Load
''' must run the edition filter before the row count and grid queries, because all three share
''' ws_Selection. The "Select All" checkboxes bulk-set one permission column across rows 0 to
''' lw_rowCount.
''' </summary>
Public Class frmProfileRights
    Implements ITransaction

    Dim dt_ProfDetail As DataTable
    ''' <summary>
    ''' Id of the profile being edited; 0 means no profile is selected, so the next Save inserts a
    ''' new one instead of updating.
    ''' </summary>
    Dim lw_profID As Long = 0
    ''' <summary>
    ''' Index of the last details-grid row (active module count minus one), used as the upper bound
    ''' of the Select All loops; it is set only during Load.
    ''' </summary>
    Dim lw_rowCount As Long
    Dim bw_Add, bw_Modify, bw_Delete As Boolean
    ''' <summary>
    ''' Extra WHERE fragment excluding modules for the current edition; it is appended to both the
    ''' count query and the details query so the two agree on row count.
    ''' </summary>
    Dim ws_Selection As String
    ''' <summary>
    ''' Transaction object shared by Add and Edit so the profile statement and all the rights
    ''' statements commit or roll back together.
    ''' </summary>
    Dim oSQLTrans As New clsDataStore.Access.Transaction

    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Return False
    End Function

    ''' <summary>
    ''' Inserts the profile first so its new id is available as profID for every rights row, then
    ''' commits, clears the form and reloads both grids.
    ''' </summary>
    Public Sub wp_Add() Implements ITransaction.wp_Add
        Try
            ' A blank or whitespace-only name is rejected before any transaction is opened, so
            ' nothing needs rolling back.
            If Trim(txtProfile.Text) = "" Then
                MsgBox("Please enter a Profile Name", MsgBoxStyle.Critical, "Error")
                Exit Sub
            Else
                oSQLTrans.BeginTransaction()

                'Insert Profile
                Dim ws_SQLProfile As String
                ' Single quotes are doubled so a name such as O'Neil becomes 'O''Neil' inside the
                ' SQL literal; Trim is applied after the replacement.
                ws_SQLProfile = "INSERT INTO Profile(profName) VALUES('" & Trim(txtProfile.Text.Replace("'", "''")) & "')"
                ' The value InsertStatement returns is kept as lw_profID and used as the profID of
                ' every rights row inserted next.
                lw_profID = oSQLTrans.InsertStatement(ws_SQLProfile)
                ws_SQLProfile = Nothing

                txtProfile.Focus()

                ' Runs inside the same open transaction, and its exceptions are rethrown to the
                ' Catch below, so a failed rights row also undoes the profile insert.
                wp_AddProfileDetails()

                oSQLTrans.CommitTransaction()

                ' Clearing first resets lw_profID to 0, so the details grid reloads for no profile
                ' and the next Save adds rather than edits.
                wp_Clear()
                wp_FillGridProfileName()
                wp_FillGridProfileDetails()
                wp_AddDataTableStyles()

                MsgBox("Record Saved !", MsgBoxStyle.Information, "EQMS")
            End If
        Catch ex As Exception
            oSQLTrans.RollbackTransaction()
            ' Reset so the id from the rolled-back insert is not kept, which would otherwise make
            ' the next Save run an UPDATE against a row that does not exist.
            lw_profID = 0
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Writes one ProfileRights row per details-grid row for the profile in lw_profID; it must be
    ''' called only while oSQLTrans has an open transaction.
    ''' </summary>
    Private Sub wp_AddProfileDetails()
        Try
            'Add Profile Details
            Dim ws_SQLStatementD As String
            Dim lw_profDetID As Long
            For Each profRow As DataGridViewRow In grdProfileDetails.Rows
                ' Cell 0 is modID and cells 2 to 8 are View, Add, Edit, Delete, Print, Cancel and
                ' Export, matching the column order of the details query and of this column list.
                ws_SQLStatementD = "INSERT INTO ProfileRights (profID,modID,prCanView,prCanAdd,prCanEdit, " & _
                "prCanDelete,prCanPrint,prCanCancel,prCanExport) values(" & lw_profID & "," & _
                 profRow.Cells(0).Value & "," & ClsValueParser.BooleanValue(profRow.Cells(2).Value) & "," & _
                 "" & ClsValueParser.BooleanValue(profRow.Cells(3).Value) & "," & ClsValueParser.BooleanValue(profRow.Cells(4).Value) & "," & _
                  ClsValueParser.BooleanValue(profRow.Cells(5).Value) & "," & ClsValueParser.BooleanValue(profRow.Cells(6).Value) & "," & _
                   ClsValueParser.BooleanValue(profRow.Cells(7).Value) & "," & _
                   ClsValueParser.BooleanValue(profRow.Cells(8).Value) & ")"
                oSQLTrans.InsertStatement(ws_SQLStatementD)
            Next
            lw_profDetID = 0
            ws_SQLStatementD = Nothing

        Catch ex As Exception
            ' Rethrown so the caller's Catch performs the rollback and shows the message.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Resets the name, lw_profID and the seven Select All boxes, then re-applies the toolbar
    ''' rights.
    ''' </summary>
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            txtProfile.Clear()

            lw_profID = 0
            txtProfile.Focus()
            ' Unchecking a box that was checked raises its CheckedChanged handler, which sets that
            ' permission column to False in the current grid rows before the caller reloads the
            ' grid.
            chkAdd.CheckState = CheckState.Unchecked
            chkCanCancel.CheckState = CheckState.Unchecked
            chkModify.CheckState = CheckState.Unchecked
            chkDelete.CheckState = CheckState.Unchecked
            chkPrint.CheckState = CheckState.Unchecked
            chkView.CheckState = CheckState.Unchecked
            chkcanExport.CheckState = CheckState.Unchecked

            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected profile after two guards: a profile must be selected, and
    ''' wf_CheckbeforeDelete must allow it; the user then confirms before anything is written.
    ''' </summary>
    Public Sub wp_Delete() Implements ITransaction.wp_Delete
        ' Uses its own transaction object rather than oSQLTrans, so a delete never shares a
        ' transaction with Add or Edit.
        Dim oTrans As New clsDataStore.Access.Transaction

        Try
            If lw_profID = 0 Then
                MsgBox("Please select a Profile to Delete !", MsgBoxStyle.Exclamation, "EQMS")
                Exit Sub
            End If
            If lw_profID <> 0 Then
                ' Stops without asking the user when the profile is still assigned to employees,
                ' or when the check itself fails.
                If Not wf_CheckbeforeDelete() Then
                    Exit Sub
                End If
            End If
            If MessageBox.Show("Are you sure you want to Delete this Profile ?", "About to Delete", MessageBoxButtons.YesNo, _
                               MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                oTrans.BeginTransaction()
                Dim ws_SQLStatement As String

                'Delete Profile Details
                ws_SQLStatement = "DELETE FROM ProfileRights WHERE profID = " & lw_profID
                ' Rights rows go first so that no ProfileRights row is left pointing at a profile
                ' removed in the same transaction.
                oTrans.DeleteStatement(ws_SQLStatement)

                'Delete Profile
                ws_SQLStatement = "DELETE FROM Profile WHERE profID  = " & lw_profID
                oTrans.DeleteStatement(ws_SQLStatement)

                oTrans.CommitTransaction()

                ' lw_profID still holds the deleted id here; btnDelete_Click calls wp_Clear
                ' afterwards to reset it.
                wp_FillGridProfileName()
                wp_FillGridProfileDetails()

                ws_SQLStatement = Nothing
            Else
                Exit Sub
            End If

        Catch ex As Exception
            oTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Updates the profile name for lw_profID and saves every grid row as an insert or update, all
    ''' under one transaction.
    ''' </summary>
    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        Try
            If Trim(txtProfile.Text) = "" Then
                MsgBox("Please enter a Profile Name", MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If

            oSQLTrans.BeginTransaction()

            'Edit Profile

            Dim ws_SQLProfile As String = "UPDATE Profile SET profName = '" & Trim(txtProfile.Text.Replace("'", "''")) & "' where profID = " & lw_profID
            ' Same quote doubling as in wp_Add, so apostrophes in the name do not end the SQL
            ' string.
            oSQLTrans.UpdateStatement(ws_SQLProfile)
            ws_SQLProfile = Nothing

            txtProfile.Focus()

            ' Must run before the commit so rights changes and the renamed profile succeed or fail
            ' together.
            wp_EditProfileDetails()

            oSQLTrans.CommitTransaction()

            ' The profile list is refilled before wp_Clear so the new name shows; wp_Clear then
            ' sets lw_profID to 0, so the details grid reloads empty of this profile's rights.
            wp_FillGridProfileName()
            wp_Clear()
            wp_FillGridProfileDetails()

            MsgBox("Record Saved !", MsgBoxStyle.Information, "EQMS")

        Catch ex As Exception
            oSQLTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Chooses per row between insert and update by cell 9, the prID from the LEFT JOIN in
    ''' wp_FillGridProfileDetails.
    ''' </summary>
    Private Sub wp_EditProfileDetails()
        Try
            'Edit Profile Details
            Dim ws_SQLStatementd As String
            Dim ws_SQLStatementD2 As String
            Dim lw_profDetID As Long
            For Each profRows As DataGridViewRow In grdProfileDetails.Rows()
                ' A NULL prID means the module had no rights row for this profile, for example a
                ' module enabled after the profile was created, so a new row is inserted.
                If IsDBNull(profRows.Cells(9).Value) Then
                    ws_SQLStatementd = "INSERT INTO ProfileRights (profID,modID,prCanView,prCanAdd,prCanEdit, " & _
                    "prCanDelete,prCanPrint,prCanCancel,prCanExport) values(" & lw_profID & "," & _
                    profRows.Cells(0).Value & "," & ClsValueParser.BooleanValue(profRows.Cells(2).Value) & "," & _
                    "" & ClsValueParser.BooleanValue(profRows.Cells(3).Value) & "," & ClsValueParser.BooleanValue(profRows.Cells(4).Value) & "," & _
                     ClsValueParser.BooleanValue(profRows.Cells(5).Value) & "," & ClsValueParser.BooleanValue(profRows.Cells(6).Value) & "," & _
                      ClsValueParser.BooleanValue(profRows.Cells(7).Value) & "," & _
                   ClsValueParser.BooleanValue(profRows.Cells(8).Value) & ")"
                    oSQLTrans.InsertStatement(ws_SQLStatementd)
                Else
                    ' Existing rows are updated by prID; a NULL permission cell is treated as 0,
                    ' so CBool yields False rather than throwing.
                    ws_SQLStatementD2 = "UPDATE ProfileRights SET " _
                    & ClsFieldParser.FieldIsBoolean("prCanView", CBool(IIf((IsDBNull(profRows.Cells(2).Value)), 0, profRows.Cells(2).Value)), ClsFieldParser.ComparisionOperator.Equals) & "," _
                    & ClsFieldParser.FieldIsBoolean("prCanAdd", CBool(IIf((IsDBNull(profRows.Cells(3).Value)), 0, profRows.Cells(3).Value)), ClsFieldParser.ComparisionOperator.Equals) & "," _
                    & ClsFieldParser.FieldIsBoolean("prCanEdit", CBool(IIf((IsDBNull(profRows.Cells(4).Value)), 0, profRows.Cells(4).Value)), ClsFieldParser.ComparisionOperator.Equals) & "," _
                    & ClsFieldParser.FieldIsBoolean("prCanDelete", CBool(IIf((IsDBNull(profRows.Cells(5).Value)), 0, profRows.Cells(5).Value)), ClsFieldParser.ComparisionOperator.Equals) & "," _
                    & ClsFieldParser.FieldIsBoolean("prCanPrint", CBool(IIf((IsDBNull(profRows.Cells(6).Value)), 0, profRows.Cells(6).Value)), ClsFieldParser.ComparisionOperator.Equals) & "," _
                    & ClsFieldParser.FieldIsBoolean("prCanCancel", CBool(IIf((IsDBNull(profRows.Cells(7).Value)), 0, profRows.Cells(7).Value)), ClsFieldParser.ComparisionOperator.Equals) & "," _
                    & ClsFieldParser.FieldIsBoolean("prCanExport", CBool(IIf((IsDBNull(profRows.Cells(8).Value)), 0, profRows.Cells(8).Value)), ClsFieldParser.ComparisionOperator.Equals) & " WHERE " _
                    & "prID = " & profRows.Cells(9).Value
                    oSQLTrans.UpdateStatement(ws_SQLStatementD2)
                End If
            Next
            lw_profDetID = 0
            ws_SQLStatementD2 = Nothing
            ws_SQLStatementd = Nothing

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub wp_Fill() Implements ITransaction.wp_Fill

    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

    ''' <summary>
    ''' Counts employees using lw_profID and reports whether the profile may be deleted; on an
    ''' exception it shows the error and returns False by default, so the delete is abandoned.
    ''' </summary>
    Private Function wf_CheckbeforeDelete() As Boolean
        Dim wocol_Tran As New Collection

        Try
            'Profile should not be deleted if it is used in Employee table 
            Dim ws_str As String = "SELECT count(profID) FROM Employee WHERE profID = " & lw_profID
            wocol_Tran.Add(ws_str)
            ' When CanDeleteStatements reports False for the count query, the profile is treated
            ' as in use and the delete is refused.
            If clsDataStore.Access.CanDeleteStatements(wocol_Tran) = False Then
                MsgBox("This profile cannot be deleted since it has been mapped to User(s).", MsgBoxStyle.Critical, "Cannot delete the selected profile")
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
     btnSave.Click
        Try
            ' wp_Save decides between insert and update from lw_profID.
            wp_Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: the edition filter must be set before the row count and both grid
    ''' queries, and the grids must be bound before column styles are applied by index.
    ''' </summary>
    Private Sub frmProfileRights_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            Me.Cursor = Cursors.WaitCursor

            wp_SetControlEdition()
            ' Sets bw_Add, bw_Modify and bw_Delete, which the grid-click handler reads later.
            wp_CheckRightsOnLoad()

            wp_FillGridProfileName()
            wp_FillGridProfileDetails()

            ' Computed once here, so the Select All loops use this count for the rest of the
            ' form's life.
            wp_GetRowCount()

            wp_DataTable()
            ' Styling addresses columns by index, so it needs both grids already filled.
            wp_AddDataTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub frmProfileRights_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears the form reference held in ObjectForm.ObjFrmProfileRights when the form
            ' closes.
            ObjectForm.ObjFrmProfileRights = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_FillGridProfileName()
        Try
            ' Column 0 (profID) and column 1 (profName) are read by index in the cell-click
            ' handler and the styling code.
            Dim ws_SQLStatement As String = "SELECT profID,profName FROM Profile Order by profname"
            grdProfileName.DataSource = clsDataStore.Access.FillStatement(ws_SQLStatement)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Stores the active module count minus one as the last row index. For example, 12 active
    ''' modules give lw_rowCount = 11, so the loops visit rows 0 to 11.
    ''' </summary>
    Private Sub wp_GetRowCount()
        Try
            'Get row count
            Dim ws_SQLStatement As String
            ' ws_Selection must match the filter used by the details query, or the loops would
            ' cover a different number of rows than the grid shows.
            ws_SQLStatement = "SELECT COUNT(modID) FROM Modules WHERE modIsActive=1" & ws_Selection
            ' The count is placed in a Long; a non-numeric result would throw and be reported by
            ' the Catch.
            lw_rowCount = clsDataStore.Access.GetSingleValue(ws_SQLStatement)
            lw_rowCount -= 1
            ws_SQLStatement = Nothing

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
    ''' Loads the clicked profile: updates the toolbar rights, takes its id and name from columns 0
    ''' and 1 of the current row, then reloads its rights.
    ''' </summary>
    Private Sub grdProfileName_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _
     grdProfileName.CellClick
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Runs before lw_profID changes, enabling or disabling toolbar item 2 for editing an
            ' existing profile.
            wp_CheckRightsOnGridClick()
            lw_profID = CInt(grdProfileName.Item(0, grdProfileName.CurrentRow.Index).Value)
            txtProfile.Text = grdProfileName.Item(1, grdProfileName.CurrentRow.Index).Value
            ' Reloads rights for the new lw_profID, so Save now takes the Edit path.
            wp_FillGridProfileDetails()
            wp_DataTable()

            ' The cursor is reset on both the success and the error path, because there is no
            ' Finally block here.
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Once a profile is selected, toolbar item 2 follows bw_Modify from the last load-time rights
    ''' check; when ObjectForm.gl_ProfileID is -1 the toolbar is left unchanged.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If ObjectForm.gl_ProfileID <> -1 Then
                If bw_Modify = True Then
                    TlStrip.Items.Item(2).Enabled = True
                ElseIf bw_Modify = False Then
                    TlStrip.Items.Item(2).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Lists every active module not excluded by ws_Selection, joined to the rights of lw_profID
    ''' only. Modules with no rights row still appear, with NULL flags and a NULL prID.
    ''' </summary>
    Private Sub wp_FillGridProfileDetails()
        Try
            Dim ws_SQLStatement As String
            ' Filtering ProfileRights inside the subquery, not in the outer WHERE, keeps the LEFT
            ' JOIN from dropping modules that have no row for this profile.
            ws_SQLStatement = "SELECT Modules.modID, Modules.modName,  ProfileRights.prCanView,ProfileRights.prCanAdd, " & _
            " ProfileRights.prCanEdit, ProfileRights.prCanDelete, ProfileRights.prCanPrint, ProfileRights.prCanCancel,prCanExport, ProfileRights.prID" & _
            " FROM Modules LEFT JOIN " & _
            " (SELECT * FROM ProfileRights WHERE profID=" & lw_profID & ") ProfileRights ON Modules.modID = ProfileRights.modID WHERE Modules.modIsActive=1 " & _
            ws_Selection & " ORDER BY Modules.modName"
            grdProfileDetails.DataSource = clsDataStore.Access.FillStatement(ws_SQLStatement)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' lw_profID = 0 means a new profile, because both wp_Clear and a failed Add set it to 0; any
    ''' other value is the profile picked in the grid.
    ''' </summary>
    Private Sub wp_Save()
        Try
            'Add or edit depending on the profile id
            If lw_profID = 0 Then
                wp_Add()
            Else
                wp_Edit()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Applies the rights from wf_CheckModuleRights for module 24 to toolbar items 0, 2 and 4; when
    ''' ObjectForm.gl_ProfileID is -1 the toolbar is left unchanged.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If ObjectForm.gl_ProfileID <> -1 Then
                wf_CheckModuleRights(24, bw_Add, bw_Modify, bw_Delete)
                ' Item 0 follows bw_Add, and item 2 is first set to the same value.
                If bw_Add = False Then
                    TlStrip.Items.Item(0).Enabled = False
                    TlStrip.Items.Item(2).Enabled = False
                ElseIf bw_Add = True Then
                    TlStrip.Items.Item(0).Enabled = True
                    TlStrip.Items.Item(2).Enabled = True
                End If
                ' Only the all-False and all-True cases change item 2 here, so it ends equal to
                ' bw_Add. For example, Add True with Modify False leaves item 2 enabled.
                If bw_Modify = False And bw_Add = False Then
                    TlStrip.Items.Item(2).Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then
                    TlStrip.Items.Item(2).Enabled = True
                End If
                ' Item 4 follows bw_Delete.
                If bw_Delete = False Then
                    TlStrip.Items.Item(4).Enabled = False
                ElseIf bw_Delete = True Then
                    TlStrip.Items.Item(4).Enabled = True
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_DataTable()
        Try
            dt_ProfDetail = New DataTable

            dt_ProfDetail.Columns.Add().ColumnName = "modId"
            dt_ProfDetail.Columns("modId").DataType = GetType(Long)
            dt_ProfDetail.Columns("modId").DefaultValue = 0

            dt_ProfDetail.Columns.Add().ColumnName = "modName"
            dt_ProfDetail.Columns("modName").DataType = GetType(String)
            dt_ProfDetail.Columns("modName").DefaultValue = ""

            dt_ProfDetail.Columns.Add().ColumnName = "prCanAdd"
            dt_ProfDetail.Columns("prCanAdd").DataType = GetType(Boolean)
            dt_ProfDetail.Columns("prCanAdd").DefaultValue = False

            dt_ProfDetail.Columns.Add().ColumnName = "prCanEdit"
            dt_ProfDetail.Columns("prCanEdit").DataType = GetType(Boolean)
            dt_ProfDetail.Columns("prCanEdit").DefaultValue = False

            dt_ProfDetail.Columns.Add().ColumnName = "prCanDelete"
            dt_ProfDetail.Columns("prCanDelete").DataType = GetType(Boolean)
            dt_ProfDetail.Columns("prCanDelete").DefaultValue = False

            dt_ProfDetail.Columns.Add().ColumnName = "prCanView"
            dt_ProfDetail.Columns("prCanView").DataType = GetType(Boolean)
            dt_ProfDetail.Columns("prCanView").DefaultValue = False

            dt_ProfDetail.Columns.Add().ColumnName = "prCanPrint"
            dt_ProfDetail.Columns("prCanPrint").DataType = GetType(Boolean)
            dt_ProfDetail.Columns("prCanPrint").DefaultValue = False

            dt_ProfDetail.Columns.Add().ColumnName = "prCanCancel"
            dt_ProfDetail.Columns("prCanCancel").DataType = GetType(Boolean)
            dt_ProfDetail.Columns("prCanCancel").DefaultValue = False

            dt_ProfDetail.Columns.Add().ColumnName = "profID"
            dt_ProfDetail.Columns("profID").DataType = GetType(Long)
            dt_ProfDetail.Columns("profID").DefaultValue = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Styles both grids by column index, so the indexes must match the column order of the two
    ''' grid queries.
    ''' </summary>
    Private Sub wp_AddDataTableStyles()
        Try
            With grdProfileDetails
                ' Column 0 is modID and column 9 is prID; both are hidden but still read on save.
                .Columns.Item(0).Visible = False
                .Columns.Item(1).HeaderText = "Module Name"
                .Columns.Item(1).Width = 200
                .Columns.Item(1).Resizable = System.Windows.Forms.DataGridViewTriState.True
                .Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).ReadOnly = True

                .Columns.Item(2).HeaderText = "CanView"
                .Columns.Item(2).Width = 100
                .Columns.Item(2).Resizable = DataGridViewTriState.False
                .Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' Columns 2 to 8 are renamed here, but the save code reads cells by index, so the
                ' names are not what it relies on.
                .Columns.Item(2).Name = "CanView"

                .Columns.Item(3).HeaderText = "CanAdd"
                .Columns.Item(3).Width = 100
                .Columns.Item(3).Resizable = DataGridViewTriState.False
                .Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns.Item(3).Name = "CanAdd"

                .Columns.Item(4).HeaderText = "CanEdit"
                .Columns.Item(4).Width = 100
                .Columns.Item(4).Resizable = DataGridViewTriState.False
                .Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns.Item(4).Name = "CanEdit"

                .Columns.Item(5).HeaderText = "CanDelete"
                .Columns.Item(5).Width = 100
                .Columns.Item(5).Resizable = DataGridViewTriState.False
                .Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns.Item(5).Name = "CanDelete"

                .Columns.Item(6).HeaderText = "CanPrint"
                .Columns.Item(6).Width = 100
                .Columns.Item(6).Resizable = DataGridViewTriState.False
                .Columns.Item(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns.Item(6).Name = "CanPrint"

                .Columns.Item(7).HeaderText = "CanCancel"
                .Columns.Item(7).Width = 105
                .Columns.Item(7).Resizable = DataGridViewTriState.False
                .Columns.Item(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns.Item(7).Name = "CanCancel"

                .Columns.Item(8).HeaderText = "CanExport"
                .Columns.Item(8).Width = 105
                .Columns.Item(8).Resizable = DataGridViewTriState.False
                .Columns.Item(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns.Item(8).Name = "CanExport"

                .Columns.Item(9).Visible = False

            End With

            ' Column 0 of the profile grid holds profID, read by the cell-click handler.
            With grdProfileName
                .Columns.Item(0).Visible = False
                .Columns.Item(1).HeaderText = "Profile Name"
                .Columns.Item(1).Width = 913
                .Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Picks the module exclusion filter from lg_Edition and, for some editions, from
    ''' lg_LicenseType. Any other edition leaves ws_Selection as Nothing, which concatenates as an
    ''' empty string, so no modules are excluded.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            Select Case lg_Edition
                Case 1
                    ws_Selection = " AND Modules.ModID NOT IN(10,31,32,35,36,37,43,44,58,20,6,15)"
                Case 2
                    ' License type 3 gets a longer exclusion list for this edition than the other
                    ' license types.
                    If lg_LicenseType = 3 Then
                        ws_Selection = " AND Modules.ModID NOT IN(10,35,36,37,43,44,58,20,21,22,53,54,31,32,56,57,59,42,40,28,17,5,61,19,33,18,60,51,62)"
                    Else
                        ws_Selection = " AND Modules.ModID NOT IN(10,35,36,37,43,44,58,20,53,54,31,32,56,57,59,42,40,28,17,5,61,19,33,18,60,51,62)"
                    End If
                Case 4
                    ws_Selection = " AND Modules.ModID NOT IN(10,21,22,56,57,28,17)"
                Case 3, 7
                    If lg_LicenseType = 3 Then
                        ws_Selection = " AND Modules.ModID NOT IN(10,21,22,53,56,57,59,28,17,61,60)"
                    Else
                        ws_Selection = " AND Modules.ModID NOT IN(10,53,56,57,59,28,17,61,60)"
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the View column (cell 2) of rows 0 to lw_rowCount to True or False to match the box.
    ''' The five handlers after this one do the same for columns 3 to 8.
    ''' </summary>
    Private Sub chkView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
     chkView.CheckedChanged
        Dim l_Rowcount As Long
        Try
            If chkView.CheckState = CheckState.Checked Then
                chkView.Text = "Select All"
                ' The bound is fixed at Load, so the loop relies on the grid still having exactly
                ' lw_rowCount + 1 rows.
                For l_Rowcount = 0 To lw_rowCount
                    grdProfileDetails.Rows.Item(l_Rowcount).Cells(2).Value = "True"
                Next
            ElseIf chkView.CheckState = CheckState.Unchecked Then
                chkView.Text = "Select All"
                For l_Rowcount = 0 To lw_rowCount
                    grdProfileDetails.Rows.Item(l_Rowcount).Cells(2).Value = "False"
                Next
            End If
            l_Rowcount = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Bulk-sets the Add column (cell 3) in rows 0 to lw_rowCount.
    ''' </summary>
    Private Sub chkAdd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
     chkAdd.CheckedChanged
        Dim l_Rowcount As Long
        Try
            If chkAdd.CheckState = CheckState.Checked Then
                chkAdd.Text = "Select All"
                For l_Rowcount = 0 To lw_rowCount
                    grdProfileDetails.Rows.Item(l_Rowcount).Cells(3).Value = "True"
                Next
            ElseIf chkAdd.CheckState = CheckState.Unchecked Then
                chkAdd.Text = "Select All"
                For l_Rowcount = 0 To lw_rowCount
                    grdProfileDetails.Rows.Item(l_Rowcount).Cells(3).Value = "False"
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            l_Rowcount = 0
        End Try
    End Sub

    ''' <summary>
    ''' Bulk-sets the Edit column (cell 4) in rows 0 to lw_rowCount.
    ''' </summary>
    Private Sub chkModify_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
     chkModify.CheckedChanged
        Dim l_Rowcount As Long
        Try
            If chkModify.CheckState = CheckState.Checked Then
                chkModify.Text = "Select All"
                For l_Rowcount = 0 To lw_rowCount
                    grdProfileDetails.Rows.Item(l_Rowcount).Cells(4).Value = "True"
                Next
            ElseIf chkModify.CheckState = CheckState.Unchecked Then
                chkModify.Text = "Select All"
                For l_Rowcount = 0 To lw_rowCount
                    grdProfileDetails.Rows.Item(l_Rowcount).Cells(4).Value = "False"
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            l_Rowcount = 0
        End Try
    End Sub

    ''' <summary>
    ''' Bulk-sets the Delete column (cell 5) in rows 0 to lw_rowCount.
    ''' </summary>
    Private Sub chkDelete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
     chkDelete.CheckedChanged
        Dim l_Rowcount As Long
        Try
            If chkDelete.CheckState = CheckState.Checked Then
                chkDelete.Text = "Select All"
                For l_Rowcount = 0 To lw_rowCount
                    grdProfileDetails.Rows.Item(l_Rowcount).Cells(5).Value = "True"
                Next
            ElseIf chkDelete.CheckState = CheckState.Unchecked Then
                chkDelete.Text = "Select All"
                For l_Rowcount = 0 To lw_rowCount
                    grdProfileDetails.Rows.Item(l_Rowcount).Cells(5).Value = "False"
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            l_Rowcount = 0
        End Try
    End Sub

    ''' <summary>
    ''' Bulk-sets the Print column (cell 6) in rows 0 to lw_rowCount.
    ''' </summary>
    Private Sub chkPrint_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
     chkPrint.CheckedChanged
        Dim l_Rowcount As Long
        Try
            If chkPrint.CheckState = CheckState.Checked Then
                chkPrint.Text = "Select All"
                For l_Rowcount = 0 To lw_rowCount
                    grdProfileDetails.Rows.Item(l_Rowcount).Cells(6).Value = "True"
                Next
            ElseIf chkPrint.CheckState = CheckState.Unchecked Then
                chkPrint.Text = "Select All"
                For l_Rowcount = 0 To lw_rowCount
                    grdProfileDetails.Rows.Item(l_Rowcount).Cells(6).Value = "False"
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            l_Rowcount = 0
        End Try
    End Sub

    ''' <summary>
    ''' Bulk-sets the Cancel column (cell 7) in rows 0 to lw_rowCount.
    ''' </summary>
    Private Sub chkCanCancel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    chkCanCancel.CheckedChanged
        Dim l_Rowcount As Long
        Try
            If chkCanCancel.CheckState = CheckState.Checked Then
                chkCanCancel.Text = "Select All"
                For l_Rowcount = 0 To lw_rowCount
                    grdProfileDetails.Rows.Item(l_Rowcount).Cells(7).Value = "True"
                Next
            ElseIf chkCanCancel.CheckState = CheckState.Unchecked Then
                chkCanCancel.Text = "Select All"
                For l_Rowcount = 0 To lw_rowCount
                    grdProfileDetails.Rows.Item(l_Rowcount).Cells(7).Value = "False"
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            l_Rowcount = 0
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new profile: wp_Clear sets lw_profID to 0, so the next Save inserts, and the
    ''' details grid reloads and is restyled.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()
            wp_FillGridProfileDetails()
            wp_DataTable()
            wp_AddDataTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The form is reset after wp_Delete returns, whether the profile was deleted, the user
    ''' declined, or a guard stopped the delete, so lw_profID always returns to 0.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            wp_Delete()
            wp_Clear()
            wp_FillGridProfileDetails()
            wp_DataTable()
            wp_AddDataTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Bulk-sets the Export column (cell 8) in rows 0 to lw_rowCount.
    ''' </summary>
    Private Sub chkcanExport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    chkcanExport.CheckedChanged
        Dim l_Rowcount As Long
        Try
            If chkcanExport.CheckState = CheckState.Checked Then
                chkcanExport.Text = "Select All"
                For l_Rowcount = 0 To lw_rowCount
                    grdProfileDetails.Rows.Item(l_Rowcount).Cells(8).Value = "True"
                Next
            ElseIf chkcanExport.CheckState = CheckState.Unchecked Then
                chkcanExport.Text = "Select All"
                For l_Rowcount = 0 To lw_rowCount
                    grdProfileDetails.Rows.Item(l_Rowcount).Cells(8).Value = "False"
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            l_Rowcount = 0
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
End Class
