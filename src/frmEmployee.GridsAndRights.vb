' Sets up the employee form's grids, builds the in-memory tables behind the ad hoc team and
' employee tabs, applies toolbar and button rights from the user's profile, and hides tabs by
' edition. Grid styling works by column position, so wp_FillSearchData and wp_Save run
' wp_AddtableStyles again after data is bound or saved. wp_DataTable must run before the two fill
' procedures, which bind and filter odt_Team and odt_Employee. Apart from the empty click handler,
' each procedure catches its own exceptions and shows the message in a critical message box
' instead of passing them to the caller.
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form
    Implements IMaster


#Region "Private Prcoedures"

    ''' <summary>
    ''' Columns are addressed by index, so grdEmployee needs at least five columns and each ad hoc
    ''' grid at least six. If one has fewer, the first out-of-range index throws, the message box
    ''' shows, and every setting after it is skipped. In grdEmployee only the name column can be
    ''' resized.
    ''' </summary>
    Private Sub wp_AddtableStyles()

        Try
            With grdEmployee
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Name"
                .Columns(1).Width = 150
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
                .Columns(2).HeaderText = "Address"
                .Columns(2).Width = 200
                .Columns(2).Resizable = DataGridViewTriState.False
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
                .Columns(3).HeaderText = "Mobile No."
                .Columns(3).Width = 90
                .Columns(3).Resizable = DataGridViewTriState.False
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "Email ID"
                .Columns(4).Width = 113
                .Columns(4).Resizable = DataGridViewTriState.False
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            End With

            ' Only column 4, the team name, is shown. The key, id and IsDeleted columns are hidden
            ' but stay in the bound table, so each row keeps those values.
            With grdAdhocTeam
                .Columns(0).Visible = False ' ATStaticId
                .Columns(1).Visible = False ' AttID
                .Columns(2).Visible = False ' AttReportingTo_EmpID
                .Columns(3).Visible = False ' tID
                .Columns(4).HeaderText = "Team Name"
                .Columns(4).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
                .Columns(4).Width = 220
                .Columns(4).ReadOnly = True
                .Columns(5).Visible = False ' IsDeleted
            End With
            ' Uses the same layout as the team grid: only the employee name in column 4 is shown,
            ' and the id and flag columns are hidden.
            With grdAdhocEmployee
                .Columns(0).Visible = False ' ATStaticId
                .Columns(1).Visible = False ' AteID
                .Columns(2).Visible = False ' AteReportingTo_EmpID
                .Columns(3).Visible = False ' empID
                .Columns(4).HeaderText = "Employee Name"
                .Columns(4).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
                .Columns(4).Width = 220
                .Columns(4).ReadOnly = True
                .Columns(5).Visible = False ' IsDeleted
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' When wf_Isvalid returns False, nothing is added or edited. Any message for that case has to
    ''' come from the validation itself, because this procedure shows none.
    ''' </summary>
    Private Sub wp_Save()
        Try
            If wf_Isvalid() = True Then
                'in the below code the only need to check is enougth
                If wl_EmpID = Nothing Or wl_EmpID = 0 Then
                    ' For a numeric id, comparing with Nothing is the same as comparing with 0.
                    ' Both tests therefore match one case: no employee is loaded, so a new record
                    ' is added. Any other id, such as 15, goes to wp_Edit.
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' Restyling here puts the headers, widths and hidden columns back in place if the
                ' add or edit rebinds the grids.
                wp_AddtableStyles()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The parameter has no declared type, so it is an Object holding the query text. The query
    ''' result replaces the grid's data source. Styles are then reapplied because the new table
    ''' brings its own columns. ClearSelection leaves no row highlighted after a search.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)
        Try
            Dim ldt_Resultset As DataTable
            ldt_Resultset = clsDataStore.Access.FillStatement(ls_SQL)
            grdEmployee.DataSource = ldt_Resultset
            wp_AddtableStyles()
            grdEmployee.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A profile id of -1 skips every rights check, so the toolbar and the profile button
            ' stay as the designer set them.
            If ObjectForm.gl_ProfileID <> -1 Then
                ' Rights for module 2 are checked here. The three flags are then read to switch
                ' toolbar items 0, 2 and 4.
                wf_CheckModuleRights(2, bw_Add, bw_Modify, bw_Delete)
                If bw_Add = False Then
                    TlStrip.Items(0).Enabled = False
                    TlStrip.Items(2).Enabled = False
                ElseIf bw_Add = True Then
                    TlStrip.Items(0).Enabled = True
                    TlStrip.Items(2).Enabled = True
                End If
                ' Item 2 is disabled when both add and modify are missing and enabled when both are
                ' allowed. With only one of them allowed this block leaves it as the first block set
                ' it from add alone.
                If bw_Modify = False And bw_Add = False Then
                    TlStrip.Items(2).Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then
                    TlStrip.Items(2).Enabled = True
                End If

                ' Toolbar item 4 follows the delete right alone.
                If bw_Delete = False Then
                    TlStrip.Items(4).Enabled = False
                ElseIf bw_Delete = True Then
                    TlStrip.Items(4).Enabled = True
                End If

                Dim ls_SQL As String
                Dim lb_Check As Boolean
                ' Whether btnAddProfile is enabled depends on a different module, 24, through its
                ' view right for this profile. The single value returned is treated as a Boolean.
                ls_SQL = "SELECT prCanView FROM ProfileRights WHERE modID = " & 24 & " AND profID = " & ObjectForm.gl_ProfileID
                lb_Check = clsDataStore.Access.GetSingleValue(ls_SQL)
                If lb_Check = True Then
                    btnAddProfile.Enabled = True
                Else
                    btnAddProfile.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The caller supplies a query that returns a count. For example, a count of 1 returns True and
    ''' a count of 0 returns False. If the query fails, the message box shows and the function
    ''' returns its default value, False.
    ''' </summary>
    Private Function wf_CheckLoginIdExist(ByVal SQL As String) As Boolean
        Try
            Dim Sql_check As String
            Dim intCheck As Integer
            Sql_check = SQL
            intCheck = clsDataStore.Access.GetSingleValue(Sql_check)
            If intCheck > 0 Then
                wf_CheckLoginIdExist = True
            Else
                wf_CheckLoginIdExist = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function

    ''' <summary>
    ''' Builds two tables with the same layout. Each has a local key, three ids that default to 0, a
    ''' display name and an IsDeleted flag.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            ' For Team Tab
            odt_Team = New DataTable
            odt_Team.Columns.Add.ColumnName() = "ATStaticId"
            odt_Team.Columns("ATStaticId").DataType = GetType(Long)
            ' ATStaticId is the primary key and is numbered 1, 2, 3 and so on by the table itself.
            ' This keeps rows unique even while their other ids are still the default 0.
            odt_Team.PrimaryKey = New DataColumn() {odt_Team.Columns("ATStaticId")}
            odt_Team.Columns("ATStaticId").AutoIncrement = True
            odt_Team.Columns("ATStaticId").AutoIncrementSeed = 1

            odt_Team.Columns.Add.ColumnName() = "AttID"
            odt_Team.Columns("AttID").DataType = GetType(Long)
            odt_Team.Columns("AttID").DefaultValue = 0

            odt_Team.Columns.Add.ColumnName() = "AttReportingTo_EmpID"
            odt_Team.Columns("AttReportingTo_EmpID").DataType = GetType(Long)
            odt_Team.Columns("AttReportingTo_EmpID").DefaultValue = 0

            odt_Team.Columns.Add.ColumnName() = "tID"
            odt_Team.Columns("tID").DataType = GetType(Long)
            odt_Team.Columns("tID").DefaultValue = 0

            odt_Team.Columns.Add.ColumnName() = "tName"
            odt_Team.Columns("tName").DataType = GetType(String)
            odt_Team.Columns("tName").DefaultValue = 0

            odt_Team.Columns.Add.ColumnName() = "IsDeleted"
            odt_Team.Columns("IsDeleted").DataType = GetType([Boolean])
            odt_Team.Columns("IsDeleted").DefaultValue = False


            ' The team table is bound to its grid as soon as its columns exist and before the
            ' employee table is built.
            wp_FillAdhocTeam()

            ' For Employye Tab
            odt_Employee = New DataTable
            odt_Employee.Columns.Add.ColumnName() = "ATStaticId"
            odt_Employee.Columns("ATStaticId").DataType = GetType(Long)
            odt_Employee.PrimaryKey = New DataColumn() {odt_Employee.Columns("ATStaticId")}
            odt_Employee.Columns("ATStaticId").AutoIncrement = True
            odt_Employee.Columns("ATStaticId").AutoIncrementSeed = 1

            odt_Employee.Columns.Add.ColumnName() = "AteID"
            odt_Employee.Columns("AteID").DataType = GetType(Long)
            odt_Employee.Columns("AteID").DefaultValue = 0

            odt_Employee.Columns.Add.ColumnName() = "AteReportingTo_EmpID"
            odt_Employee.Columns("AteReportingTo_EmpID").DataType = GetType(Long)
            odt_Employee.Columns("AteReportingTo_EmpID").DefaultValue = 0

            odt_Employee.Columns.Add.ColumnName() = "empID"
            odt_Employee.Columns("empID").DataType = GetType(Long)
            odt_Employee.Columns("empID").DefaultValue = 0

            odt_Employee.Columns.Add.ColumnName() = "empName"
            odt_Employee.Columns("empName").DataType = GetType(String)
            odt_Employee.Columns("empName").DefaultValue = 0

            odt_Employee.Columns.Add.ColumnName() = "IsDeleted"
            odt_Employee.Columns("IsDeleted").DataType = GetType([Boolean])
            odt_Employee.Columns("IsDeleted").DefaultValue = False
            ' The employee table is bound the same way as the team table, once all its columns are
            ' defined.
            wp_FillAdohcEmployee()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_FillAdhocTeam()
        Try
            ' The grid shows rows through the table's DefaultView, so this filter hides any row
            ' whose IsDeleted is True while the row stays in odt_Team.
            odt_Team.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdAdhocTeam.DataSource = odt_Team
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_FillAdohcEmployee()
        Try
            ' Works like the team filter: rows flagged IsDeleted disappear from grdAdhocEmployee
            ' but stay in odt_Employee.
            odt_Employee.DefaultView.RowFilter = "IsDeleted=FALSE"
            grdAdhocEmployee.DataSource = odt_Employee
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Applies gc_BackColor to the form and toolbar. The search box header, in both collapsed and
    ''' expanded states, and its content area get a second colour of white, giving each a blend from
    ''' gc_BackColor to white.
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

    Private Sub wp_SetControlEdition()
        Try
            ' Editions 1, 2, 3 and 7 hide the second tab. Edition 1 also hides the two profile
            ' buttons.
            Select Case lg_Edition
                Case 1
                    btnAddProfile.Visible = False
                    btnProfileRefresh.Visible = False
                    ' Index 1 is the second tab in display order. Editions not listed keep all
                    ' tabs and buttons.
                    Me.utcEmployee.VisibleTabs(1).Visible = False
                Case 2
                    Me.utcEmployee.VisibleTabs(1).Visible = False
                Case 3, 7
                    Me.utcEmployee.VisibleTabs(1).Visible = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Web Link"

    ''' <summary>
    ''' Handles clicks on ugbDetails but performs no action.
    ''' </summary>
    Private Sub ugbDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ugbDetails.Click
    End Sub

#End Region

End Class
