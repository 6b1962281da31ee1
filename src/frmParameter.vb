''' <summary>
''' Maintains named parameter values (usrChild rows), each belonging to a parameter type from
''' usrParent, through a grid, an entry panel and a search box. The form tracks the selected record
''' in wl_ParaID: clicking or key-navigating the grid sets it and wp_Retrieve loads that row,
''' wp_Save inserts when it is 0 and updates otherwise, and wp_Clear puts it back to 0 after every
''' save or delete. wp_Fill, btnShowAll and btnSearch pick their queries by lg_Edition, so some
''' parameter types are left out for certain editions. Toolbar buttons follow the module rights
''' flags unless gl_ProfileID is -1.
''' </summary>
Public Class frmParameter
    Implements IMaster

#Region "Declaration"
    ''' <summary>
    ''' usrcID of the record being edited, with 0 meaning a new record. The grid handlers set it,
    ''' and wp_Save, wp_Delete, wp_Retrieve and wf_DuplicateName all read it, so it must match the
    ''' row shown in the entry panel.
    ''' </summary>
    Private wl_ParaID As Long
    ''' <summary>
    ''' Rights flags passed to wf_CheckModuleRights in wp_CheckRightsOnLoad. They stay unset when
    ''' gl_ProfileID is -1, because that call is skipped then.
    ''' </summary>
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean
#End Region

#Region "Master"


    ''' <summary>
    ''' Runs every check before returning, so each failing control gets its own error mark; focus
    ''' ends on the last control that failed. The result starts True, and any failed check sets it
    ''' to False.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Dim ls_SQL As String = ""
        Try
            wf_Isvalid = True

            If IsNothing(cboParaType.SelectedValue) Then
                wf_Isvalid = False
                errProvider.SetError(cboParaType, "Please select a Parameter Type")
                cboParaType.Focus()
            Else
                errProvider.SetError(cboParaType, "")
            End If

            If Trim(TxtParameterName.Text) = "" Then
                wf_Isvalid = False
                errProvider.SetError(TxtParameterName, "Please enter a Name for Selected Parameter Type: " & cboParaType.Text)
                TxtParameterName.Focus()
            Else
                errProvider.SetError(TxtParameterName, "")
                ' The duplicate query places SelectedValue straight into the SQL, so it only runs
                ' once a positive type id is selected.
                If cboParaType.SelectedValue > 0 Then
                    ' wf_DuplicateName returns a row count, and any non-zero count counts as True
                    ' here; for example, 1 matching row blocks the save.
                    If wf_DuplicateName() Then
                        wf_Isvalid = False
                        errProvider.SetError(TxtParameterName, "Duplicate Name found for Selected Parameter Type: " & cboParaType.Text)
                        TxtParameterName.Focus()
                    Else
                        errProvider.SetError(TxtParameterName, "")
                    End If
                End If
            End If


            If wf_Isvalid = False Then
                Exit Function
            End If
            wf_Isvalid = True
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Function

    ''' <summary>
    ''' Only wp_Save calls this, once validation has passed and wl_ParaID is 0.
    ''' </summary>
    Private Sub wp_Add() Implements IMaster.wp_Add
        Try
            Dim ls_Type As String
            Dim ls_ParameterName As String


            If IsNothing(cboParaType.SelectedValue) Then
                ' ls_Type is a String, so 0 is stored as "0" and sent to the database in that
                ' form.
                ls_Type = 0
            Else
                ls_Type = cboParaType.SelectedValue
            End If

            If TxtParameterName.Text = "" Then
                ls_ParameterName = ""
            Else
                ' Each single quote is doubled so the name fits inside the quoted SQL literal; for
                ' example, O'Neil becomes O''Neil. The name is trimmed after the quotes are
                ' doubled.
                ls_ParameterName = Trim(TxtParameterName.Text.Replace("'", "''"))
            End If

            ' CheckState is concatenated as its numeric value, so Checked gives '1' and Unchecked
            ' gives '0'. The value returned into wl_ParaID is set back to 0 by the wp_Clear call
            ' below.
            wl_ParaID = clsDataStore.Access.InsertStatement(" INSERT INTO usrChild(usrpID,usrcName,usrcIsActive)  VALUES(' " & ls_Type & "', '" & ls_ParameterName & "','" & chkIsActive.CheckState & "')")

            MsgBox("Record Saved !", MsgBoxStyle.Information, "EQMS")
            ' The grid is refilled before the panel is cleared, so the new row appears and no
            ' record stays selected.
            wp_Fill()
            wp_Clear()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try


    End Sub

    ''' <summary>
    ''' Returns the form to new-record mode, so the next wp_Save inserts a row. The save and delete
    ''' paths call this after a successful write.
    ''' </summary>
    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            TxtParameterName.Text = ""
            lblDisplay.Text = ""

            If cboParaType.Items.Count > 0 Then
                ' The box first moves to index 0 and then to -1, so the bound box ends up with no
                ' selected item and SelectedValue is Nothing.
                cboParaType.SelectedIndex = 0
                cboParaType.SelectedIndex = -1
            End If

            chkIsActive.CheckState = CheckState.Checked
            wl_ParaID = 0
            errProvider.SetError(TxtParameterName, "")
            errProvider.SetError(cboParaType, "")

            ' Rights are checked again because a grid click may have changed the enabled state of
            ' toolbar item 2. The type box is enabled again here because wp_Retrieve disables it
            ' while a record is loaded.
            wp_CheckRightsOnLoad()
            cboParaType.Enabled = True
            grdParameter.ClearSelection()
            cboParaType.Focus()

        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the row in wl_ParaID. btnDelete_Click only calls this after confirmation and the
    ''' usage checks.
    ''' </summary>
    Private Sub wp_Delete() Implements IMaster.wp_Delete
        Try
            Dim ls_Data As String
            Dim ll_Count As Integer

            ls_Data = "DELETE FROM usrChild WHERE usrcID=" & wl_ParaID

            ll_Count = clsDataStore.Access.DeleteStatement(ls_Data)

            ' The form is refreshed and reset only when at least one row was removed; with a count
            ' of 0 nothing is shown and the record stays loaded.
            If ll_Count > 0 Then
                MsgBox("Record Deleted Succesfully.", MsgBoxStyle.Information)
                wp_Fill()
                wp_Clear()
            End If

        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The WHERE clause is built from wl_ParaID before the return value of UpdateStatement is
    ''' assigned to it, so the update targets the record that is currently loaded.
    ''' </summary>
    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Try
            Dim ls_Type As String
            Dim ls_ParameterName As String
            If IsNothing(cboParaType.SelectedValue) Then
                ' This mirrors wp_Add: a missing type becomes "0", and the name has its quotes
                ' doubled and is trimmed.
                ls_Type = 0
            Else
                ls_Type = cboParaType.SelectedValue
            End If

            If TxtParameterName.Text = "" Then
                ls_ParameterName = ""
            Else
                ls_ParameterName = Trim(TxtParameterName.Text.Replace("'", "''"))
            End If

            wl_ParaID = clsDataStore.Access.UpdateStatement(" UPDATE usrChild SET  usrpID = '" & ls_Type & "', usrcName ='" & ls_ParameterName & "', usrcIsActive = '" & chkIsActive.CheckState & "' WHERE usrcID = " & wl_ParaID)

            MsgBox("Record Saved !", MsgBoxStyle.Information, "EQMS")
            wp_Fill()
            wp_Clear()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Binds the grid and both type combo boxes. The type list for the combos uses the same
    ''' lg_Edition exclusion list as the grid, so a user can only pick types that the grid can show.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim ls_SQL As String
        Try
            Select Case lg_Edition
                ' Editions 1 and 6 share the longest exclusion list, edition 2 excludes fewer
                ' types, and any other edition shows every type.
                Case Is = 1, 6
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild  INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId  " & _
                             " WHERE usrParent.usrpID NOT IN(1,3,5,6,7,8,13,14,15) ORDER BY usrpName"
                Case Is = 2
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild  INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId  " & _
                             " WHERE usrParent.usrpID NOT IN(3,13,14,15) ORDER BY usrpName"
                Case Else
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild  INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId  " & _
                             " ORDER BY usrpName"
            End Select

            ' The column order (id, type, name) is what wp_AddTableStyles relies on when it
            ' indexes columns 0 to 2.
            grdParameter.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

            Select Case lg_Edition
                Case Is = 1, 6
                    ls_SQL = "SELECT usrpID,usrpName FROM usrParent  " & _
                             " WHERE usrpID NOT IN(1,3,5,6,7,8,13,14,15) ORDER BY usrpName "
                Case Is = 2
                    ls_SQL = "SELECT usrpID,usrpName FROM usrParent  " & _
                             " WHERE usrpID NOT IN(3,13,14,15) ORDER BY usrpName "
                Case Else
                    ls_SQL = "SELECT usrpID,usrpName FROM usrParent ORDER BY usrpName"
            End Select
            ' The combo query is run a second time for cboType, so each box binds to its own call
            ' of FillStatement.
            cboParaType.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboParaType.DisplayMember = "usrpName"
            cboParaType.ValueMember = "usrpID"

            ' The bound box starts with no type selected, so validation flags a missing type until
            ' the user picks one.
            If cboParaType.Items.Count > 0 Then cboParaType.SelectedIndex = -1

            cboType.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboType.DisplayMember = "usrpName"
            cboType.ValueMember = "usrpID"

            ' In a single-line If, both statements after Then run only when the box has items;
            ' moving to index 0 and then to -1 leaves the search type empty.
            If cboType.Items.Count > 0 Then cboType.SelectedIndex = 0 : cboType.SelectedIndex = -1
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the usrChild row for wl_ParaID into the entry panel. If no row matches, the controls
    ''' keep their current values.
    ''' </summary>
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ls_SQL As String
        Dim ldt_Customer As New DataTable

        Try
            Cursor = Cursors.WaitCursor
            ls_SQL = " SELECT * FROM usrChild WHERE usrcID=" & wl_ParaID
            ldt_Customer = clsDataStore.Access.FillStatement(ls_SQL)
            If ldt_Customer.Rows.Count > 0 Then

                ' The type is locked while a record is loaded, so an edit keeps the record's
                ' usrpID. wp_Clear unlocks it.
                cboParaType.Enabled = False
                cboParaType.SelectedValue = ldt_Customer.Rows(0)("usrpID")
                TxtParameterName.Text = ldt_Customer.Rows(0)("usrcName")

                ' Long names are cut short for the label: a 25-character name shows its first 15
                ' characters plus "...", which is 18 characters. Names of 20 characters or fewer
                ' are shown in full.
                If TxtParameterName.Text.Length > 20 Then
                    lblDisplay.Text = Mid(ldt_Customer.Rows(0)("usrcName"), 1, 15)
                    lblDisplay.Text = lblDisplay.Text & "..."
                Else
                    lblDisplay.Text = ldt_Customer.Rows(0)("usrcName")
                End If

                ' A NULL active flag is shown as unchecked; any other value is converted to
                ' Boolean for Checked.
                If ldt_Customer.Rows(0).IsNull("usrcIsActive") Then
                    chkIsActive.CheckState = CheckState.Unchecked
                Else
                    chkIsActive.Checked = ldt_Customer.Rows(0)("usrcIsActive")
                End If
            End If

            Cursor = Cursors.Arrow

        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ' The table is disposed only after its values have been copied into the controls.
            ldt_Customer.Dispose()
        End Try

    End Sub

#End Region

#Region "Private Function"

    ''' <summary>
    ''' Counts rows of the selected type with the same name but a different usrcID. The record being
    ''' edited therefore never matches itself; for a new record wl_ParaID is 0, so every row of that
    ''' type is compared. If the query throws, the message is shown and the function returns 0,
    ''' which wf_Isvalid reads as no duplicate.
    ''' </summary>
    Private Function wf_DuplicateName() As Long
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT COUNT(1) FROM usrChild WHERE  usrcName ='" & TxtParameterName.Text.Replace("'", "''") & _
                     "'And usrcID <> " & wl_ParaID & " AND usrpID=" & cboParaType.SelectedValue
            wf_DuplicateName = clsDataStore.Access.GetSingleValue(ls_SQL)
            Return wf_DuplicateName
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "wf_DuplicateNumber()")
        Finally
            ls_SQL = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Column indexes follow the SELECT order used for the grid: 0 is the hidden usrcID, 1 is the
    ''' type and 2 is the name. The grid must already be bound before this runs, which is why the
    ''' load handler calls wp_Fill first.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdParameter
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Parameter Type"
                .Columns(1).Width = 180
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Parameter Name"
                .Columns(2).Width = 200
                .Columns(2).Resizable = DataGridViewTriState.False
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The entry point for saving: wl_ParaID decides between insert (0) and update (any other
    ''' value), and nothing is written when validation fails.
    ''' </summary>
    Private Sub wp_Save()
        Try
            If wf_Isvalid() = True Then
                If wl_ParaID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Binds the table that FillStatement fills from the given SQL, then clears the selection so no
    ''' row looks loaded.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal SQL As String)
        Dim ldt_Search As New DataTable

        Try
            clsDataStore.Access.FillStatement(SQL, ldt_Search)
            grdParameter.DataSource = ldt_Search
            grdParameter.ClearSelection()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ldt_Search = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs before a grid row is loaded and sets toolbar item 2 from bw_Modify alone. Users with
    ''' gl_ProfileID -1 are skipped, so their toolbar stays as it is.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        '---------THIS PROCEDURE CONTROLS EDITING OF PARAMETER WHEN NOT OWNER---------'
        Try
            If Not gl_ProfileID = -1 Then
                If bw_Modify = True Then
                    TlStrip.Items(2).Enabled = True
                ElseIf bw_Modify = False Then
                    TlStrip.Items(2).Enabled = False
                End If
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnLoad()
        Try
            '---------TO CHECK THE USER'S RIGHTS TO THIS MODULE IF ITS NOT GENERAL USER---------'
            If Not gl_ProfileID = -1 Then
                ' The flags tested below are the ones passed to wf_CheckModuleRights for module 1.
                Call wf_CheckModuleRights(1, bw_Add, bw_Modify, bw_Delete)
                '---------ADD RIGHTS---------'
                If bw_Add = False Then
                    TlStrip.Items(0).Enabled = False
                    TlStrip.Items(2).Enabled = False
                ElseIf bw_Add = True Then
                    TlStrip.Items(0).Enabled = True
                    TlStrip.Items(2).Enabled = True
                End If
                '---------EDIT RIGHTS---------'
                If bw_Modify = False And bw_Add = False Then
                    TlStrip.Items(2).Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then
                    TlStrip.Items(2).Enabled = True
                End If
                '---------DELETE RIGHTS---------'
                If bw_Delete = False Then
                    TlStrip.Items(4).Enabled = False
                ElseIf bw_Delete = True Then
                    TlStrip.Items(4).Enabled = True
                End If
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Counts rows of the selected type through ClsConditionBuilder, with the name added as an
    ''' equality condition. When the name box is empty, no query runs and the function returns its
    ''' default of False.
    ''' </summary>
    Private Function wf_CheckDuplicate() As Boolean
        Dim ll_Count As Integer
        Dim oCB As New ClsConditionBuilder
        Dim ls_Query As String

        Try
            ls_Query = "SELECT COUNT(*) FROM usrChild WHERE usrpID= " & cboParaType.SelectedValue
            oCB.BaseQuery = ls_Query
            If Not TxtParameterName.Text = "" Then
                oCB.Add("usrcName", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.StringType, TxtParameterName.Text, Nothing, True)
                ls_Query = oCB.GetQuery
                ll_Count = clsDataStore.Access.GetSingleValue(ls_Query)
                If ll_Count > 0 Then
                    wf_CheckDuplicate = True
                    Exit Function
                Else
                    wf_CheckDuplicate = False
                    Exit Function
                End If
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ls_Query = Nothing
            oCB = Nothing
            ll_Count = Nothing
        End Try
    End Function

#End Region

#Region "General Procedure"

    ''' <summary>
    ''' Applies gc_BackColor to the form, the toolbar and each SearchBox appearance, with White set
    ''' as each appearance's second colour.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            Me.SearchBox.HeaderCollapsedAppearance.BackColor = gc_BackColor
            Me.SearchBox.HeaderCollapsedAppearance.BackColor2 = Color.White
            Me.SearchBox.HeaderExpandedAppearance.BackColor = gc_BackColor
            Me.SearchBox.HeaderExpandedAppearance.BackColor2 = Color.White
            Me.SearchBox.ContentAreaAppearance.BackColor = gc_BackColor
            Me.SearchBox.ContentAreaAppearance.BackColor2 = Color.White
            TlStrip.BackColor = gc_BackColor
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Controls"

    ''' <summary>
    ''' Order matters here: rights are set first, and wp_Fill binds the grid before
    ''' wp_AddTableStyles indexes its columns. The final ClearSelection stops the first row from
    ''' appearing selected while wl_ParaID is still 0.
    ''' </summary>
    Private Sub frmParameter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            Cursor = Cursors.WaitCursor
            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_AddTableStyles()
            cboType.Focus()
            grdParameter.ClearSelection()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ' The cursor is restored in Finally, so a failed load does not leave the wait cursor
            ' showing.
            Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Resets the panel to new-record mode and shows the search box.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()
            cboType.Focus()
            SearchBox.Visible = True
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Save()
            cboParaType.Focus()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim ll_UsageCol As New Collection
        Try
            ' wl_ParaID must come from a grid row; 0 means nothing is selected, so only a message
            ' is shown.
            If wl_ParaID > 0 Then
                If MessageBox.Show("Are you sure you want to Delete this record ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    ' Each query counts references to this parameter in another table. The delete
                    ' only goes ahead when CanDeleteStatements returns True for this collection,
                    ' and new tables that refer to usrChild ids need to be added to the list.
                    ll_UsageCol.Add("SELECT COUNT(1) FROM Employee WHERE empReason_usrcID=" & wl_ParaID)
                    ll_UsageCol.Add("SELECT COUNT(1) FROM Customer WHERE cusType_usrcID=" & wl_ParaID)
                    ll_UsageCol.Add("SELECT COUNT(1) FROM Customer WHERE cusRegion_usrcID=" & wl_ParaID)
                    ll_UsageCol.Add("SELECT COUNT(1) FROM Enquiry WHERE enqCustType_usrcID=" & wl_ParaID)
                    ll_UsageCol.Add("SELECT COUNT(1) FROM Enquiry WHERE enqRegion_usrcID=" & wl_ParaID)
                    ll_UsageCol.Add("SELECT COUNT(1) FROM Enquiry WHERE enqSource_usrcID=" & wl_ParaID)
                    ll_UsageCol.Add("SELECT COUNT(1) FROM Enquiry WHERE enqPriority_usrcID=" & wl_ParaID)
                    ll_UsageCol.Add("SELECT COUNT(1) FROM Enquiry WHERE enqReason_usrcID=" & wl_ParaID)
                    ll_UsageCol.Add("SELECT COUNT(1) FROM Followup WHERE fupType_usrcID=" & wl_ParaID)
                    ll_UsageCol.Add("select count(1) from enquiryAttachment where eaType_usrcID=" & wl_ParaID)
                    ll_UsageCol.Add("select count(1) from enquirylink where elType_usrcID=" & wl_ParaID)

                    If clsDataStore.Access.CanDeleteStatements(ll_UsageCol) Then
                        wp_Delete()
                    Else
                        ' Edition 6 gets a shorter message that names only Enquiry and FollowUp,
                        ' but the same usage queries run for every edition.
                        If lg_Edition = 6 Then
                            MsgBox("Data Already Use In Either " & vbCrLf & " - Enquiry " & vbCrLf & " - FollowUp" & vbCrLf & "Cannot Delete this Record!!!", MsgBoxStyle.Information)
                        Else
                            MsgBox("Data Already Use In Either " & vbCrLf & " - Employee " & vbCrLf & " - Customer " & vbCrLf & " - Enquiry " & vbCrLf & " - FollowUp" & vbCrLf & "Cannot Delete this Record!!!", MsgBoxStyle.Information)
                        End If
                    End If
                End If
            Else
                MsgBox("Select the Record to Delete!!!", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The rights are applied first, then the usrcID is taken from hidden column 0 of the current
    ''' row and loaded into the panel.
    ''' </summary>
    Private Sub grdParameter_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdParameter.CellClick
        Try
            wp_CheckRightsOnGridClick()
            If grdParameter.RowCount > 0 Then
                wl_ParaID = grdParameter.Item(0, grdParameter.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the record id and drops the reference to this form held in
    ''' ObjectForm.ObjFrmParameter.
    ''' </summary>
    Private Sub frmParameter_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            wl_ParaID = 0
            ObjectForm.ObjFrmParameter = Nothing
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The base queries repeat wp_Fill's edition filters but without ORDER BY, because the builder
    ''' adds its conditions after the base query and the ordering is added at the end.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim ls_SQL As String
        Dim ObjEqc As New ClsConditionBuilder
        Try
            Cursor = Cursors.WaitCursor
            Select Case lg_Edition
                Case Is = 1, 6
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild  INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId  " & _
                             " WHERE usrParent.usrpID NOT IN(1,3,5,6,7,8,13,14,15)"
                Case Is = 2
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild  INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId  " & _
                             " WHERE usrParent.usrpID NOT IN(3,13,14,15)"
                Case Else
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild  INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId "
            End Select

            ObjEqc.BaseQuery = ls_SQL

            If Not txtTypeName.Text = "" Then
                ' Text containing a character that HasSpecialChr flags gets an error mark and
                ' stops the search; the Finally block still restores the cursor.
                If HasSpecialChr(txtTypeName.Text) = True Then
                    errProvider.SetError(txtTypeName, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(txtTypeName, "")
                    ' The name filter uses a Contains comparison, with single quotes doubled like
                    ' on save.
                    ObjEqc.Add("usrChild.usrcName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtTypeName.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                errProvider.SetError(txtTypeName, "")
            End If

            ' Both branches add the same type filter, so a selected type always narrows the search
            ' whether or not a name was typed. For example, name "ab" with a type selected filters
            ' on both.
            If txtTypeName.Text = "" And Not IsNothing(cboType.SelectedValue) Then
                ObjEqc.Add("usrparent.usrpId", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboType.SelectedValue, Nothing, True)
            ElseIf Not txtTypeName.Text = "" And Not IsNothing(cboType.SelectedValue) Then
                ObjEqc.Add("usrparent.usrpId", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboType.SelectedValue, Nothing, True)
            End If

            ls_SQL = ObjEqc.GetQuery
            ls_SQL = ls_SQL & " ORDER BY usrpName "
            wp_FillSearchData(ls_SQL)
            Cursor = Cursors.Arrow
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ls_SQL = Nothing
            ObjEqc = Nothing
            Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the grid with wp_Fill's edition-filtered queries and leaves both combo boxes as they
    ''' are.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Dim ls_SQL As String
        Try
            Cursor = Cursors.WaitCursor
            Select Case lg_Edition
                Case Is = 1, 6
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild  INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId  " & _
                             " WHERE usrParent.usrpID NOT IN(1,3,5,6,7,8,13,14,15) ORDER BY usrpName"
                Case Is = 2
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild  INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId  " & _
                             " WHERE usrParent.usrpID NOT IN(3,13,14,15) ORDER BY usrpName"
                Case Else
                    ls_SQL = " SELECT usrChild.usrcID as [User ID],usrParent.usrpName as [Type], usrChild.usrcName as [Name] FROM usrChild  INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId  " & _
                             " ORDER BY usrpName"
            End Select
            grdParameter.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            grdParameter.ClearSelection()
            Cursor = Cursors.Arrow
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads the row under the current cell after a key is released, for example after moving with
    ''' the arrow keys. This path does not call wp_CheckRightsOnGridClick.
    ''' </summary>
    Private Sub grdParameter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdParameter.KeyUp
        Try
            If grdParameter.RowCount > 0 Then
                wl_ParaID = grdParameter.Item(0, grdParameter.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the type error as soon as the selection changes, including when code changes it in
    ''' wp_Retrieve or wp_Clear.
    ''' </summary>
    Private Sub cboParaType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboParaType.SelectedIndexChanged
        Try
            errProvider.SetError(cboParaType, "")
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the name error when the text changes, so a stale mark does not stay after the user
    ''' corrects the name.
    ''' </summary>
    Private Sub TxtParameterName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtParameterName.TextChanged
        Try
            errProvider.SetError(TxtParameterName, "")
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

End Class
