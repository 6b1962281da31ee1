' Drives a dashboard form that shows pending follow-up data for either one employee or one team,
' chosen from a tree view. Selecting a tree node sets the employee or team ID, clears the form and
' reloads names, lists and charts through the wp_ helpers. Clicking an enquiry row loads that
' enquiry's details. The wb_Flag field marks the first selection after loading, so that first pass
' uses the IDs already set instead of the node's tag. Each chart shows the same grey placeholder
' message when it gets unusable data.
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frmDash_PendingFollowup
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Declared WithEvents so the InvalidDataReceived handlers below can attach to these charts
    ''' through Handles clauses.
    ''' </summary>
    Private WithEvents ultraProdCountChart As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ultraProductValueChart As Infragistics.Win.UltraWinChart.UltraChart

    ''' <summary>
    ''' Untyped, so it holds an Object. A value set before the form loads decides which data the
    ''' first tree selection shows.
    ''' </summary>
    Public Property wlEmpID
        Get
            Return wl_EmpID
        End Get
        Set(ByVal value)
            wl_EmpID = value
        End Set
    End Property

    ''' <summary>
    ''' Untyped like wlEmpID. A zero here makes the first tree selection load employee data.
    ''' </summary>
    Public Property wlTeamID
        Get
            Return wl_TeamID
        End Get
        Set(ByVal value)
            wl_TeamID = value
        End Set
    End Property
    Private Sub frmDash_PendingFollowup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Must be set before SelectedNode changes, because that change raises AfterSelect, and
            ' the flag routes it to the initial-load branch.
            wb_Flag = True
            wp_CreateTreeViewDashBoard()
            UltraDockManager1.ControlPanes.Item(0).Pinned = True
            treeviewDashBoard.Focus()
            ' Needs at least one root node with one child. Otherwise the index throws and the
            ' error is shown in a message box.
            treeviewDashBoard.SelectedNode = treeviewDashBoard.Nodes(0).Nodes(0)


            wp_FillEmployeeName()
            ' Appends today's date in day, abbreviated month and four-digit year form, after two
            ' spaces.
            lblTillDate.Text = lblTillDate.Text + "  " + Format(Now, "dd-MMM-yyyy")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub grdEnquiry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEnquiry.CellClick
        Try

            ' An empty grid has no current row to read.
            If grdEnquiry.RowCount = 0 Then Return
            wp_Clear()
            ' Column 0 of the clicked row holds the enquiry ID. Clearing first keeps the previous
            ' enquiry's values from staying on screen.
            wl_enqID = CInt(grdEnquiry.Item(0, grdEnquiry.CurrentRow.Index).Value)
            wp_Retrieve()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub treeviewDashBoard_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeviewDashBoard.AfterSelect
        Cursor = Cursors.WaitCursor
        Try
            ' On the first pass, if both IDs are zero, both blocks run and the team refresh runs
            ' last.
            If wb_Flag = True Then
                If wlTeamID = 0 Then
                    wp_Clear()
                    wp_FillEmployeeName()
                    wp_Fill()
                    wp_FillData()
                End If

                If wl_EmpID = 0 Then
                    wp_Clear()
                    wp_FillTeamName()
                    wp_Fill()
                    wp_FillData()
                End If

                ' Later selections go to the tag-driven branch below.
                wb_Flag = False
            ElseIf wb_Flag = False Then
                Dim lvIDValue = e.Node.Tag

                ' A numeric tag means an employee node. For example, tag 12 gives EmpID 12 and
                ' resets TeamID to 0.
                If IsNumeric(lvIDValue) Then
                    wl_EmpID = e.Node.Tag
                    wl_TeamID = 0
                    wp_Clear()
                    wp_FillEmployeeName()
                    wp_Fill()
                    wp_FillData()
                Else
                    ' Team tags carry one leading character before the number. For example, "T7"
                    ' becomes "7", which gives team 7. If the remainder isn't numeric, nothing is
                    ' reloaded.
                    Dim lvTeamID = e.Node.Tag.ToString.Substring(1)

                    If IsNumeric(lvTeamID) Then
                        wl_TeamID = lvTeamID
                        wl_EmpID = 0
                        wp_Clear()
                        wp_FillTeamName()
                        wp_Fill()
                        wp_FillData()
                    End If
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        ' Placed after the Try block, so the cursor is restored even when an error was caught and
        ' reported.
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Replaces the chart's default invalid-data text with a centred grey bold 12-point message.
    ''' Turning off best fit keeps that fixed size.
    ''' </summary>
    Private Sub ultraLinePendingEnqChart_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraLinePendingEnqChart.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub

    Private Sub ultraPieRegion_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraPieRegion.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub

    Private Sub ultraProdCountChart_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraProdCountChart.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub

    Private Sub ultraProductValueChart_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraProductValueChart.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub

    ''' <summary>
    ''' Uses the same placeholder style as the other four chart handlers, so a style change must be
    ''' repeated in all five.
    ''' </summary>
    Private Sub ultraSourceChart_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraSourceChart.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub
End Class
