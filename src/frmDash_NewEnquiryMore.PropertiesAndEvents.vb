' Drives a dashboard form that charts new-enquiry figures for one employee or one team over a date
' range. Callers set the date, range-index, employee and team properties before the form loads.
' The Load handler copies them into the pickers and combo, builds the tree and selects its first
' child node, which raises the tree's AfterSelect handler to draw the first view. After that,
' picking a tree node, a named date range or the Show button each clears the display and refills
' it through wp_Clear, the wp_Fill routines and wp_FillData. The wb_Flag field marks that first,
' load-driven selection so it uses the preset IDs instead of the node's tag.
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.UltraChart.Core.Primitives
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.Win
Imports Infragistics.UltraChart.Core.Layers
Imports Infragistics.UltraChart.Data
Imports Infragistics.UltraChart.Shared.Events
Partial Public Class frmDash_NewEnquiryMore
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses on the InvalidDataReceived handlers further
    ''' down can attach to these two charts.
    ''' </summary>
    Private WithEvents ultraProdCountChart As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ultraProductValueChart As Infragistics.Win.UltraWinChart.UltraChart

#Region "Variables"
    ''' <summary>
    ''' Read once in Load to seed the from-date picker, so it has to be set before the form is
    ''' shown; later changes do not reach the picker.
    ''' </summary>
    Public Property FromDate As Object
        Get
            Return ls_FromDate
        End Get
        Set(ByVal value As Object)
            ls_FromDate = value
        End Set
    End Property

    Public Property ToDate As Object
        Get
            Return ls_ToDate
        End Get
        Set(ByVal value As Object)
            ls_ToDate = value
        End Set
    End Property

    ''' <summary>
    ''' Preset employee ID used by the first tree selection, where 0 selects the team view; later
    ''' tree clicks overwrite it.
    ''' </summary>
    Public Property wlEmpID As Object
        Get
            Return wl_EmpID
        End Get
        Set(ByVal value As Object)
            wl_EmpID = value
        End Set
    End Property

    ''' <summary>
    ''' Given to cboDateRange as SelectedIndex in Load; setting the index in code does not raise
    ''' SelectionChangeCommitted, so this alone does not recompute the picker dates.
    ''' </summary>
    Public Property ComboIndex As Object
        Get
            Return wl_SelectedIndex
        End Get
        Set(ByVal value As Object)
            wl_SelectedIndex = value
        End Set
    End Property

    ''' <summary>
    ''' A value of 0 makes the first tree selection load the employee view; if this and the employee
    ''' ID are both 0, both views load in turn and the team refresh runs last.
    ''' </summary>
    Public Property wlTeamID As Object
        Get
            Return wl_TeamID
        End Get
        Set(ByVal value As Object)
            wl_TeamID = value
        End Set
    End Property
#End Region

#Region "Load"
    Private Sub frmDash_NewEnquiryMore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try


            ' Set before the node is selected below, so the AfterSelect that selection raises uses
            ' the preset IDs rather than the node tag.
            wb_Flag = True
            dtpFromDate.Value = ls_FromDate
            dtpToDate.Value = ls_ToDate
            cboDateRange.SelectedIndex = wl_SelectedIndex
            'Tree View
            wp_CreateTreeViewDashBoard()
            'Dock Manager
            UltraDockManager1.ControlPanes(0).Pinned = True
            'Focus
            treeviewDashBoard.Focus()
            ' Selecting the first child of the first root raises AfterSelect, which draws the
            ' initial data; a tree without such a node makes this throw into the Catch.
            treeviewDashBoard.SelectedNode = treeviewDashBoard.Nodes(0).Nodes(0)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub frmDash_NewEnquiryMore__Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears the reference ObjectForm holds to this form as soon as closing starts.
            ObjectForm.ObjFrmDash_NewEnquiryMore = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Show"
    ''' <summary>
    ''' Refreshes using the dates already in the pickers and the current employee or team; unlike
    ''' the tree handler it calls wp_FillData before wp_Fill and does not reload the employee or
    ''' team name.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            'Fill LineChart  
            wp_Clear()
            wp_FillData()

            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        ' Reset after the Try, so the cursor returns to normal even after an error message has
        ' been shown.
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Date Range"

    ''' <summary>
    ''' Turns the chosen range name into from and to dates in the pickers, then refreshes the
    ''' display for them.
    ''' </summary>
    Private Sub cboDateRange_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDateRange.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_EndDate As String = ""
            Dim ls_StartDate As String = ""
            Dim li_WeekId As Integer = 0
            Dim li_DayOfWeek As Integer = 0
            Dim ls_RangeDate As String = cboDateRange.Text
            Select Case ls_RangeDate
                Case "This Week"
                    ls_RangeDate = cboDateRange.Text
                    ' ls_EndDate is a String, so today's date passes through a string conversion
                    ' here and back to a date when it is given to the picker.
                    ls_EndDate = Now.Date
                    Dim dt As Date = Now.Date
                    li_DayOfWeek = Now.DayOfWeek
                    If dt.DayOfWeek = DayOfWeek.Monday Then
                        dtpFromDate.Value = dt
                        dtpToDate.Value = ls_EndDate
                    Else
                        ' DayOfWeek counts Sunday as 0; using 7 instead gives the loop enough
                        ' steps to reach back six days to Monday. On a Thursday (4) the loop steps
                        ' to Wednesday, Tuesday and stops on Monday after three steps.
                        If li_DayOfWeek = 0 Then
                            li_DayOfWeek = 7
                        End If
                        li_WeekId = li_DayOfWeek
                        While li_WeekId >= 1
                            dt = dt.AddDays(-1)
                            If dt.DayOfWeek = DayOfWeek.Monday Then
                                dtpFromDate.Value = dt
                                dtpToDate.Value = ls_EndDate
                                Exit While
                            End If
                            li_WeekId -= 1
                        End While
                    End If


                Case "Last Week"
                    Dim dt As Date
                    Dim dt1 As Date
                    Dim dts As Date = Now.Date
                    ' Subtracting DayOfWeek lands on the most recent Sunday. On a Wednesday (3)
                    ' that is 3 days back, and the from-date is the Monday 6 days before it. On a
                    ' Sunday a full week is subtracted, so the range ends on the previous Sunday.
                    dt = dts.AddDays(0 - If(Now.DayOfWeek = DayOfWeek.Sunday, 7, CInt(Now.DayOfWeek)))
                    dt1 = dt.AddDays(-6)
                    dtpFromDate.Value = dt1
                    dtpToDate.Value = dt

                Case "This Month"
                    ' The date is built from its year, month and day parts, so it lands on the 1st
                    ' whatever the short date format is.
                    Dim dt As Date = New Date(Now.Year, Now.Month, 1)
                    ls_EndDate = Now.Date
                    dtpFromDate.Value = dt
                    dtpToDate.Value = ls_EndDate

                Case "Last Month"
                    ' Stepping back one month and then taking day 1 avoids day clamping: on 31
                    ' March, AddMonths gives the last day of February, and the range becomes 1
                    ' February to that month's last day.
                    Dim ldt_Date As Date = Now.Date
                    Dim ld_getdate As Date
                    ld_getdate = ldt_Date.AddMonths(-1)
                    dtpFromDate.Value = New Date(ld_getdate.Year, ld_getdate.Month, 1)


                    ' DaysInMonth gives the last day of that month, for example 29 for February in
                    ' a leap year.
                    dtpToDate.Value = New Date(ld_getdate.Year, ld_getdate.Month, System.DateTime.DaysInMonth(ld_getdate.Year, ld_getdate.Month))

                ' Both pickers get today, so the range covers a single day.
                Case "Today"
                    ls_RangeDate = Now.Date
                    Dim dt As Date = ls_RangeDate
                    ls_EndDate = ls_RangeDate
                    dtpFromDate.Value = dt
                    dtpToDate.Value = ls_EndDate

                ' Both pickers get yesterday, one day before today.
                Case "Yesterday"
                    ls_RangeDate = Now.Date
                    Dim dt As Date = ls_RangeDate
                    ls_RangeDate = dt.AddDays(-1)
                    dt = ls_RangeDate
                    ls_EndDate = ls_RangeDate
                    dtpFromDate.Value = dt
                    dtpToDate.Value = ls_EndDate

                ' The from-date is seven days before today, so on the 10th the range starts on the
                ' 3rd; Last 30 Days below works the same way with thirty days.
                Case "Last 7 Days"
                    ls_RangeDate = Now.Date
                    Dim dt As Date = ls_RangeDate
                    ls_RangeDate = dt.AddDays(-7)
                    dt = ls_RangeDate
                    ls_EndDate = Now.Date
                    dtpFromDate.Value = dt
                    dtpToDate.Value = ls_EndDate

                Case "Last 30 Days"
                    ls_RangeDate = Now.Date
                    Dim dt As Date = ls_RangeDate
                    ls_RangeDate = dt.AddDays(-30)
                    dt = ls_RangeDate
                    ls_EndDate = Now.Date
                    dtpFromDate.Value = dt
                    dtpToDate.Value = ls_EndDate

            End Select
            ' Runs for every selection, including text that matches no Case, where the pickers
            ' keep their previous dates. Its own Try reports refresh errors apart from date
            ' errors.
            Try
                'Fill LineChart, PieChart and GridView
                wp_Clear()
                wp_FillData()
                wp_Fill()

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Treeview Employee Team Data and Employee Name"

    ''' <summary>
    ''' Loads the view for the selected node: on the first, load-driven call it uses the preset IDs,
    ''' and afterwards it reads the employee or team ID from the node's Tag.
    ''' </summary>
    Private Sub treeviewDashBoard_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeviewDashBoard.AfterSelect
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lVal As Object
            If wb_Flag Then
                ' Employee path: the name is loaded first, then wp_Fill fills the grid, then
                ' wp_FillData fills the graph.
                If wlTeamID = 0 Then
                    'fill data into grid
                    wp_Clear()
                    wp_FillEmployeeName()

                    wp_Fill()
                    'fill data into graph
                    wp_FillData()
                End If
                If wl_EmpID = 0 Then
                    wp_Clear()

                    wp_FillTeamName()
                    wp_Fill()
                    wp_FillData()
                End If
                ' Cleared so that every later selection, including user clicks, goes through the
                ' tag branch below.
                wb_Flag = False
            Else
                If Not wb_Flag Then
                    ' A numeric tag marks an employee node; the team ID is zeroed so that later
                    ' refreshes, such as Show, stay in employee mode.
                    lVal = e.Node.Tag
                    If IsNumeric(lVal) = True Then
                        wl_EmpID = e.Node.Tag
                        wl_TeamID = 0

                        wp_Clear()
                        wp_FillEmployeeName()
                        wp_Fill()
                        wp_FillData()
                    Else
                        ' Drops the tag's first character and tries the rest as a team ID, so a
                        ' tag whose text after its first character is 12 selects team 12. A tag
                        ' that is Nothing or empty makes this line throw into the Catch; otherwise
                        ' a remainder that is not numeric leaves the display unchanged.
                        lVal = e.Node.Tag.ToString.Substring(1)
                        If IsNumeric(lVal) = True Then
                            wl_TeamID = lVal
                            wl_EmpID = 0

                            wp_Clear()
                            wp_FillTeamName()
                            wp_Fill()
                            wp_FillData()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "nolinechartdata"

    ''' <summary>
    ''' Runs when the chart finds its data unusable and replaces the message with centred dark grey
    ''' bold text; turning off best-fit keeps the fixed 12 point size. The handlers below do the
    ''' same for their own charts.
    ''' </summary>
    Private Sub ultraLineNewEnqChart_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraLineNewEnqChart.InvalidDataReceived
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

#End Region

    ''' <summary>
    ''' Same placeholder for the source chart; any change to the message or its style has to be
    ''' repeated in each of these handlers to keep the charts consistent.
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
