' Drives the MIS window, where a tree of report nodes and a date range feed a chart query. On
' load, the module id picks the tree-filling routine and the window title, and the pickers default
' to the first of this month through today. For licences that are neither Full nor Hosted, both
' pickers are capped one year past the licence expiry. Quick-date menu items fill both pickers.
' Selecting a node reloads the status list and calls wp_SetQuery, which the Show button and a
' double-click also call. The zoom button hands odt_Table and the node's Tag to frmMISZoom.
Imports ZipHelper
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Shared.Events
Imports Infragistics.UltraChart.Core.Layers
Imports Infragistics.UltraChart.Data
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Core.Primitives
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frmMyMIS
    Inherits System.Windows.Forms.Form

    Implements IMaster

#Region "Form Events"

    Private Sub frmMyMIS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            wp_Fill()

            ' Both tests use And, so both are always evaluated. Only Full and Hosted licences keep
            ' the pickers' default MaxDate; every other type gets expiry plus one calendar year.
            If lg_LicenseType <> LicenseType.Full And lg_LicenseType <> LicenseType.Hosted Then
                Me.dtpFromDate.MaxDate = DateAdd(DateInterval.Year, 1, og_License.ExpiryDate)
                Me.dtpToDate.MaxDate = DateAdd(DateInterval.Year, 1, og_License.ExpiryDate)
            End If

            ' There is no Case Else, so any other module id leaves the tree unfilled and the title
            ' unchanged. The Nodes.Item(0) call below then throws, and the Catch reports it.
            Select Case wl_ModID
                Case BasCommon.ModuleID.MyMIS
                    wp_FillMyTV()
                    Me.Text = "My MIS"
                    ' Only My MIS hides this label and keeps the pane's designer caption; the Team
                    ' and Org branches rename the first control pane instead.
                    lblMIS.Visible = False
                Case BasCommon.ModuleID.TeamMIS
                    wp_FillTeamTV()
                    Me.udmMIS.ControlPanes(0).Text = "Team MIS"
                    Me.Text = "Team MIS"
                Case BasCommon.ModuleID.OrgMIS
                    wp_FillOrgTV()
                    Me.udmMIS.ControlPanes(0).Text = "Organization MIS"
                    Me.Text = "Organization MIS"
            End Select


            ' Builds text such as Y/3/01 for month 3 of year Y, which late conversion turns into
            ' the first day of the current month. If the licence cap puts MaxDate before this
            ' value, the picker raises an exception and the focus and expand steps below are
            ' skipped.
            Me.dtpFromDate.Value = Today.Year & "/" & Today.Month & "/01"
            Me.dtpToDate.Value = Today
            tvMIS.Focus()
            ' Expands the first root, so the report nodes are visible without a click. This needs
            ' at least one root node, which the Select above only provides for the three known
            ' module ids.
            tvMIS.Nodes.Item(0).Expand()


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

#End Region
#Region "MenuStrip Events"

    Private Sub tsmiThisWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisWeek.Click
        ' Every quick-date handler sets the cursor outside the Try and restores it after the
        ' Catch. Because the Catch swallows the error, the arrow comes back even when the helper
        ' or a picker assignment fails.
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_FromDate As Date
        Dim ldt_ToDate As Date

        Try
            ' Both locals start at Date's default, so the pickers receive exactly what the helper
            ' leaves in them. Each assignment raises ValueChanged, which ticks the picker's check
            ' box.
            wp_GetCurrentWeekDate(ldt_FromDate, ldt_ToDate)
            ' From is set before To, and nothing here checks that From is not after To.
            Me.dtpFromDate.Value = ldt_FromDate
            Me.dtpToDate.Value = ldt_ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiLastWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_FromDate As Date
        Dim ldt_ToDate As Date

        Try
            ' Same pattern as the This Week handler, with the previous week's bounds.
            wp_GetLastWeekDate(ldt_FromDate, ldt_ToDate)
            Me.dtpFromDate.Value = ldt_FromDate
            Me.dtpToDate.Value = ldt_ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiThisMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_FromDate As Date
        Dim ldt_ToDate As Date

        Try
            ' Same pattern, with the current month's bounds.
            wp_GetThisMonthDate(ldt_FromDate, ldt_ToDate)
            Me.dtpFromDate.Value = ldt_FromDate
            Me.dtpToDate.Value = ldt_ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiLastMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_FromDate As Date
        Dim ldt_ToDate As Date

        Try
            ' Same pattern, with the previous month's bounds.
            wp_GetLastMonthDate(ldt_FromDate, ldt_ToDate)
            Me.dtpFromDate.Value = ldt_FromDate
            Me.dtpToDate.Value = ldt_ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiThisYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_FromDate As Date
        Dim ldt_ToDate As Date

        Try
            ' Same pattern, with the current year's bounds.
            wp_GetThisYearDate(ldt_FromDate, ldt_ToDate)
            Me.dtpFromDate.Value = ldt_FromDate
            Me.dtpToDate.Value = ldt_ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiLastYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldt_FromDate As Date
        Dim ldt_ToDate As Date

        Try
            ' Same pattern, with the previous year's bounds.
            wp_GetLastYearDate(ldt_FromDate, ldt_ToDate)
            Me.dtpFromDate.Value = ldt_FromDate
            Me.dtpToDate.Value = ldt_ToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region
#Region "Control Events"

    Private Sub btnDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDates.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ldp_Location As Point
        Try
            ' The offset is in btnDates' client coordinates, so the quick-dates menu opens 2
            ' pixels in from the button's top-left corner, covering the button.
            ldp_Location = New Point
            ldp_Location.X = 2
            ldp_Location.Y = 2
            cmsQuickDates.Show(Me.btnDates, ldp_Location)
            ' Resetting the structure has no effect on the menu, which has already been shown.
            ldp_Location = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_SetQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tvMIS_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvMIS.AfterSelect
        Me.Cursor = Cursors.WaitCursor
        Dim ls_NodeKey As String
        Dim ls_Query As String

        Try
            ' Tag is read late-bound into a string; a node with no Tag yields Nothing and falls to
            ' Case Else. With no selected node, this line throws and the Catch reports it.
            ls_NodeKey = tvMIS.SelectedNode.Tag
            Select Case ls_NodeKey
                Case "M7", "M8", "O7", "O8", "T7", "T8" ' Product Wise Enquiry
                    ' For the product-wise nodes (tags 7 and 8 under each prefix), the list is
                    ' status rows with syspID 1 plus synthetic "New Enquiry" and "Open" rows. Each
                    ' synthetic SELECT yields one row per sysChild row, and UNION removes the
                    ' duplicates. If sysChild is empty, the synthetic rows vanish too.
                    ls_Query = "SELECT syscID,syscName FROM sysChild WHERE syspID = 1 UNION " & _
                                            " SELECT '0','New Enquiry' FROM sysChild " & _
                                            " UNION " & _
                                            " SELECT '0','Open' FROM sysChild"
                    ' DataSource is set before DisplayMember and ValueMember, so the display and
                    ' value columns apply to the new table.
                    Me.cboStatus.DataSource = clsDataStore.Access.FillStatement(ls_Query)
                    Me.cboStatus.DisplayMember = "syscName"
                    Me.cboStatus.ValueMember = "syscID"
                    ' With no ORDER BY, the database decides which row lands at index 0. Setting
                    ' SelectedIndex from code does not raise SelectionChangeCommitted, so the
                    ' pickers' enabled state is not refreshed here.
                    If Me.cboStatus.Items.Count > 0 Then
                        Me.cboStatus.SelectedIndex = 0
                    End If

                Case Else
                    ' Same list as above, with "<<All>>" in place of "New Enquiry". Both synthetic
                    ' rows carry value '0', so only their display text tells them apart, which is
                    ' what the status handler checks.
                    ls_Query = "SELECT syscID,syscName FROM sysChild WHERE syspID = 1 UNION " & _
                                                                " SELECT '0','<<All>>' FROM sysChild " & _
                                                                " UNION " & _
                                                                " SELECT '0','Open' FROM sysChild"
                    Me.cboStatus.DataSource = clsDataStore.Access.FillStatement(ls_Query)
                    Me.cboStatus.DisplayMember = "syscName"
                    Me.cboStatus.ValueMember = "syscID"
                    If Me.cboStatus.Items.Count > 0 Then
                        Me.cboStatus.SelectedIndex = 0
                    End If
            End Select
            ' Runs after the status list is rebuilt, so the query sees the refreshed status choice
            ' for the new node.
            wp_SetQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub ucMIS_InvalidDataReceived(ByVal sender As System.Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucMIS.InvalidDataReceived
        Try
            ' Replaces the chart's own invalid-data message with a fixed grey notice centred in
            ' the chart area.
            e.Text = "Data Not Available."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            ' Turning best fit off keeps the text at the 12-point size set above instead of
            ' scaling it to the chart.
            e.LabelStyle.FontSizeBestFit = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub ucLine_InvalidDataReceived(ByVal sender As System.Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucLine.InvalidDataReceived
        ' Same styling as the main chart's handler, but with no Try, so a failure here reaches the
        ' chart's caller rather than a message box.
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub
    Private Sub cboTeam_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTeam.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            ' SelectionChangeCommitted fires only on a user choice, so code that sets cboTeam's
            ' selection does not reload the team's employees.
            wp_RetTeamEmployees()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tvMIS_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvMIS.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Re-clicking the node that is already selected raises no AfterSelect, so a
            ' double-click is the way to rerun the query for it.
            wp_SetQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub cboStatus_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStatus.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The "Open" status is matched by display text, because its value '0' is shared with
            ' the other synthetic row. While "Open" is chosen, both pickers are disabled.
            If cboStatus.Text = "Open" Then
                Me.dtpFromDate.Enabled = False
                Me.dtpToDate.Enabled = False
            Else
                Me.dtpFromDate.Enabled = True
                Me.dtpToDate.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' A date set on a picker (on load and by the quick dates) checks its box, as the Windows
    ''' picker does; Mono's DateTimePicker leaves it unchecked, and the range would be ignored.
    ''' </summary>
    Private Sub dtpDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFromDate.ValueChanged, dtpToDate.ValueChanged
        CType(sender, DateTimePicker).Checked = True
    End Sub
    Private Sub btnZoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoom.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ls_NodeKey As String

        Try
            ' A null SelectedNode throws here and is reported by the Catch.
            ls_NodeKey = tvMIS.SelectedNode.Tag
            Select Case ls_NodeKey
                ' Only the My MIS root is skipped. The "O0" and "T0" roots fall to Case Else and
                ' still open the zoom window.
                Case "M0"
                    'nothing
                Case Else
                    Dim lfrm_MISZoom As New frmMISZoom
                    ' The zoom form gets the form's current odt_Table as it stands, together with
                    ' the node's Tag to pick its layout. ShowDialog blocks until the zoom window
                    ' closes.
                    lfrm_MISZoom.DataTable = Me.odt_Table
                    lfrm_MISZoom.LoadByTag = ls_NodeKey
                    lfrm_MISZoom.ShowDialog()
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Adds one root tagged "M0" with eight report children tagged "M1" to "M8". Code elsewhere
    ''' recognises the reports by these tags, not by their text. Nothing is cleared first, so each
    ''' call adds another root.
    ''' </summary>
    Private Sub wp_FillMyTreeview()
        Dim ltn_Parent As TreeNode
        Dim ltn_ERCountChild As TreeNode
        Dim ltn_ERValueChild As TreeNode
        Dim ltn_SOEChild As TreeNode
        Dim ltn_FWPTypeChild As TreeNode
        Dim ltn_DocTypeChild As TreeNode
        Dim ltn_RWEChild As TreeNode
        Dim ltn_ProdWiseCountChild As TreeNode
        Dim ltn_ProdWiseValueChild As TreeNode

        Try

            ' The single-string Add overload sets the node's Text, which the next line overwrites.
            ' The string is not a lookup key.
            ltn_Parent = tvMIS.Nodes.Add("MyMIS")
            ltn_Parent.Text = "My MIS"
            ltn_Parent.Tag = "M0"

            ltn_SOEChild = ltn_Parent.Nodes.Add("MySOE")
            ltn_SOEChild.Text = "Source Of Enquiry"
            ltn_SOEChild.Tag = "M1"

            ltn_RWEChild = ltn_Parent.Nodes.Add("MyRWE")
            ltn_RWEChild.Text = "Region Wise Enquiry"
            ltn_RWEChild.Tag = "M2"

            ltn_ERCountChild = ltn_Parent.Nodes.Add("MyERCount")
            ltn_ERCountChild.Text = "Enquiry Received (Count)"
            ltn_ERCountChild.Tag = "M3"

            ltn_ERValueChild = ltn_Parent.Nodes.Add("MyERValue")
            ltn_ERValueChild.Text = "Enquiry Received (Value)"
            ltn_ERValueChild.Tag = "M4"

            ltn_FWPTypeChild = ltn_Parent.Nodes.Add("MyFwpType")
            ltn_FWPTypeChild.Text = "Followup Type"
            ltn_FWPTypeChild.Tag = "M5"

            ltn_DocTypeChild = ltn_Parent.Nodes.Add("MyDocType")
            ltn_DocTypeChild.Text = "Document Type"
            ltn_DocTypeChild.Tag = "M6"

            ' Tags "M7" and "M8" select the product-wise status list in tvMIS_AfterSelect.
            ltn_ProdWiseCountChild = ltn_Parent.Nodes.Add("MyProWiseCount")
            ltn_ProdWiseCountChild.Text = "Product Wise (Count)"
            ltn_ProdWiseCountChild.Tag = "M7"

            ltn_ProdWiseValueChild = ltn_Parent.Nodes.Add("MyProWiseValue")
            ltn_ProdWiseValueChild.Text = "Product Wise (Value)"
            ltn_ProdWiseValueChild.Tag = "M8"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
    ''' <summary>
    ''' Same layout as the My MIS tree, with an "O" prefix: root "O0", reports "O1" to "O8" in the
    ''' same order.
    ''' </summary>
    Private Sub wp_FillOrgTreeview()
        Dim ltn_Parent As TreeNode
        Dim ltn_ERCountChild As TreeNode
        Dim ltn_ERValueChild As TreeNode
        Dim ltn_SOEChild As TreeNode
        Dim ltn_FWPTypeChild As TreeNode
        Dim ltn_DocTypeChild As TreeNode
        Dim ltn_RWEChild As TreeNode
        Dim ltn_ProdWiseCountChild As TreeNode
        Dim ltn_ProdWiseValueChild As TreeNode

        Try

            ltn_Parent = tvMIS.Nodes.Add("OrgMIS")
            ltn_Parent.Text = "Organization MIS"
            ltn_Parent.Tag = "O0"

            ltn_SOEChild = ltn_Parent.Nodes.Add("OrgSOE")
            ltn_SOEChild.Text = "Source Of Enquiry"
            ltn_SOEChild.Tag = "O1"

            ltn_RWEChild = ltn_Parent.Nodes.Add("OrgRWE")
            ltn_RWEChild.Text = "Region Wise Enquiry"
            ltn_RWEChild.Tag = "O2"

            ltn_ERCountChild = ltn_Parent.Nodes.Add("OrgERCount")
            ltn_ERCountChild.Text = "Enquiry Received (Count)"
            ltn_ERCountChild.Tag = "O3"

            ltn_ERValueChild = ltn_Parent.Nodes.Add("OrgERValue")
            ltn_ERValueChild.Text = "Enquiry Received (Value)"
            ltn_ERValueChild.Tag = "O4"

            ltn_FWPTypeChild = ltn_Parent.Nodes.Add("OrgFwpType")
            ltn_FWPTypeChild.Text = "Followup Type"
            ltn_FWPTypeChild.Tag = "O5"

            ltn_DocTypeChild = ltn_Parent.Nodes.Add("OrgDocType")
            ltn_DocTypeChild.Text = "Document Type"
            ltn_DocTypeChild.Tag = "O6"

            ' "O7" and "O8" are in the product-wise case of tvMIS_AfterSelect.
            ltn_ProdWiseCountChild = ltn_Parent.Nodes.Add("OrgProWiseCount")
            ltn_ProdWiseCountChild.Text = "Product Wise (Count)"
            ltn_ProdWiseCountChild.Tag = "O7"

            ltn_ProdWiseValueChild = ltn_Parent.Nodes.Add("OrgProWiseValue")
            ltn_ProdWiseValueChild.Text = "Product Wise (Value)"
            ltn_ProdWiseValueChild.Tag = "O8"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
    ''' <summary>
    ''' Same layout again with a "T" prefix: root "T0", reports "T1" to "T8". The digit after the
    ''' prefix means the same report in all three trees.
    ''' </summary>
    Private Sub wp_FillTeamTreeview()
        Dim ltn_Parent As TreeNode
        Dim ltn_ERCountChild As TreeNode
        Dim ltn_ERValueChild As TreeNode
        Dim ltn_SOEChild As TreeNode
        Dim ltn_FWPTypeChild As TreeNode
        Dim ltn_DocTypeChild As TreeNode
        Dim ltn_RWEChild As TreeNode
        Dim ltn_ProdWiseCountChild As TreeNode
        Dim ltn_ProdWiseValueChild As TreeNode

        Try

            ltn_Parent = tvMIS.Nodes.Add("TeamMIS")
            ltn_Parent.Text = "Team MIS"
            ltn_Parent.Tag = "T0"

            ltn_SOEChild = ltn_Parent.Nodes.Add("TeamSOE")
            ltn_SOEChild.Text = "Source Of Enquiry"
            ltn_SOEChild.Tag = "T1"

            ltn_RWEChild = ltn_Parent.Nodes.Add("TeamRWE")
            ltn_RWEChild.Text = "Region Wise Enquiry"
            ltn_RWEChild.Tag = "T2"

            ltn_ERCountChild = ltn_Parent.Nodes.Add("TeamERCount")
            ltn_ERCountChild.Text = "Enquiry Received (Count)"
            ltn_ERCountChild.Tag = "T3"

            ltn_ERValueChild = ltn_Parent.Nodes.Add("TeamERValue")
            ltn_ERValueChild.Text = "Enquiry Received (Value)"
            ltn_ERValueChild.Tag = "T4"

            ltn_FWPTypeChild = ltn_Parent.Nodes.Add("TeamFwpType")
            ltn_FWPTypeChild.Text = "Followup Type"
            ltn_FWPTypeChild.Tag = "T5"

            ltn_DocTypeChild = ltn_Parent.Nodes.Add("TeamDocType")
            ltn_DocTypeChild.Text = "Document Type"
            ltn_DocTypeChild.Tag = "T6"

            ' "T7" and "T8" are in the product-wise case of tvMIS_AfterSelect.
            ltn_ProdWiseCountChild = ltn_Parent.Nodes.Add("TeamProWiseCount")
            ltn_ProdWiseCountChild.Text = "Product Wise (Count)"
            ltn_ProdWiseCountChild.Tag = "T7"

            ltn_ProdWiseValueChild = ltn_Parent.Nodes.Add("TeamProWiseValue")
            ltn_ProdWiseValueChild.Text = "Product Wise (Value)"
            ltn_ProdWiseValueChild.Tag = "T8"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

#End Region


End Class
