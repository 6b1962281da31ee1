' Drives the loss-enquiry dashboard's filters. A date-range preset fills the from/to pickers, and
' a tree selection picks either an employee or a team. Both a preset change and the Show button
' then reload whichever of the two is chosen. The chosen subject lives in the shared fields
' wl_EmpID and wl_TeamID: the tree handler sets one and zeroes the other, and the reload code
' tests each for nonzero. wb_Flag marks a pass through the tree handler that reloads from the
' stored IDs instead of reading the clicked node, and four chart handlers show a fixed message
' when a chart gets data it cannot plot.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Core.Primitives
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.Win
Imports Infragistics.Shared
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Data
Imports Infragistics.UltraChart.Core
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.UltraChart.Shared.Events

Partial Public Class frmDash_LossEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction


    ''' <summary>
    ''' Maps the preset text to a from/to date pair on the pickers, then reloads. Text that matches
    ''' no case leaves the pickers as they are but still triggers the reload.
    ''' </summary>
    Private Sub cboDateRange_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDateRange.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sToDate As String = ""
            Dim lDateDiff As Integer = 0
            Dim lDay As Integer = 0
            Dim sDateRange As String = cboDateRange.Text
            Dim ldtdatedt As DateTime

            Select Case cboDateRange.Text
                Case "This Week"
                    sDateRange = cboDateRange.Text
                    sToDate = Now.Date
                    ldtdatedt = Now.Date
                    ' DayOfWeek makes Sunday 0 and Monday 1. Sunday is turned into 7 below so the
                    ' loop has room to walk back six days.
                    lDay = Now.DayOfWeek
                    ' On a Monday the week so far is just today, so from and to are both today.
                    If ldtdatedt.Date.DayOfWeek = System.DayOfWeek.Monday Then
                        dtpFromDate.Value = ldtdatedt
                        dtpToDate.Value = sToDate
                        Exit Select
                    End If
                    If (lDay = 0) Then
                        lDay = 7
                    End If

                    lDateDiff = lDay

                    ' Steps back one day at a time until it reaches a Monday, with lDay bounding
                    ' the number of steps. For example, a Thursday (4) reaches Monday on the third
                    ' step and a Sunday (7) on the sixth.
                    Do While lDateDiff >= 1
                        ldtdatedt = ldtdatedt.AddDays(-1)
                        If ldtdatedt.Date.DayOfWeek = System.DayOfWeek.Monday Then
                            dtpFromDate.Value = ldtdatedt
                            dtpToDate.Value = sToDate
                            Exit Do
                        End If
                        lDateDiff = lDateDiff - 1
                    Loop
                Case "Last Week"
                    Dim dtThisDay As DateTime
                    Dim dtSunday As DateTime
                    Dim dtMonday As DateTime
                    dtThisDay = Now.Date
                    ' Sunday counts as 7 here, so this always steps back to the previous Sunday. For
                    ' example, a Wednesday the 10th gives Sunday the 7th and Monday the 1st.
                    dtSunday = dtThisDay.AddDays(0 - If(dtThisDay.DayOfWeek = System.DayOfWeek.Sunday, 7, CInt(dtThisDay.DayOfWeek)))
                    dtMonday = dtSunday.AddDays(-6)
                    dtpFromDate.Value = dtMonday
                    dtpToDate.Value = dtSunday
                Case "This Month"
                    ' The date is built from its parts, so the first of the month does not depend
                    ' on the current culture's date order.
                    ldtdatedt = New DateTime(Now.Year, Now.Month, 1)
                    sToDate = Now.Date
                    dtpFromDate.Value = ldtdatedt
                    dtpToDate.Value = sToDate
                Case "Last Month"
                    Dim ldtThisDay As DateTime
                    Dim ldtLastMonth As DateTime
                    ldtThisDay = Now.Date
                    ' AddMonths clamps to the end of a shorter month, so March 31 gives February
                    ' 28 or 29. Only the year and month are used, so the range is the whole
                    ' previous month, and DaysInMonth covers leap years.
                    ldtLastMonth = ldtThisDay.AddMonths(-1)
                    dtpFromDate.Value = New DateTime(ldtLastMonth.Year, ldtLastMonth.Month, 1)
                    dtpToDate.Value = New DateTime(ldtLastMonth.Year, ldtLastMonth.Month, System.DateTime.DaysInMonth(ldtLastMonth.Year, ldtLastMonth.Month))
                Case "Today"
                    ' From and to are both today; the date passes through a string and back
                    ' through CDate.
                    sDateRange = Now.Date
                    ldtdatedt = CDate(sDateRange)
                    sToDate = sDateRange
                    dtpFromDate.Value = ldtdatedt
                    dtpToDate.Value = sToDate
                Case "Yesterday"
                    sDateRange = Now.Date
                    ' Both pickers get yesterday's date, again through a string round-trip.
                    sDateRange = CDate(sDateRange).AddDays(-1)
                    ldtdatedt = CDate(sDateRange)
                    sToDate = sDateRange
                    dtpFromDate.Value = ldtdatedt
                    dtpToDate.Value = sToDate

                Case "Last 7 Days"
                    sDateRange = Now.Date
                    ' The range runs from seven days back up to today, so on the 10th it covers
                    ' the 3rd to the 10th.
                    sDateRange = CDate(sDateRange).AddDays(-7)
                    ldtdatedt = CDate(sDateRange)
                    sToDate = Now.Date
                    dtpFromDate.Value = ldtdatedt
                    dtpToDate.Value = sToDate
                Case "Last 30 Days"
                    sDateRange = Now.Date
                    ' Likewise runs from thirty days back up to today.
                    sDateRange = CDate(sDateRange).AddDays(-30)
                    ldtdatedt = CDate(sDateRange)
                    sToDate = Now.Date
                    dtpFromDate.Value = ldtdatedt
                    dtpToDate.Value = sToDate
            End Select

            ' The two IDs are tested separately, so if both were nonzero the employee and team
            ' views would both reload. The tree handler zeroes one whenever it sets the other.
            Try
                If Not wl_EmpID = 0 Then
                    wp_Fill()
                    wp_FillEmployeeName()
                End If

                If Not wl_TeamID = 0 Then
                    wp_FillTeamName()
                    wp_FillTeamData()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reloads with the pickers' current dates, using the same employee-then-team checks as the
    ''' date-range handler.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            If Not wl_EmpID = 0 Then
                wp_Fill()
                wp_FillEmployeeName()
            End If

            If Not wl_TeamID = 0 Then
                wp_FillTeamName()
                wp_FillTeamData()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub treeviewDashBoard_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeviewDashBoard.AfterSelect
        Try
            ' While wb_Flag is set, the clicked node is ignored and the view is rebuilt from the
            ' IDs already stored. The flag is then cleared so later selections read their node.
            If wb_Flag Then
                If wlTeamID = 0 Then
                    wp_Clear()
                    wp_FillEmployeeName()
                    wp_Fill()
                End If


                If wl_EmpID = 0 Then

                    wp_Clear()
                    wp_FillTeamName()
                    wp_FillTeamData()
                End If


                wb_Flag = False

            Else

                If Not wb_Flag Then

                    Dim objectTag As Object = e.Node.Tag

                    ' A numeric tag is taken as an employee ID. Storing it and zeroing wl_TeamID
                    ' makes later date-range or Show reloads take only the employee path.
                    If IsNumeric(objectTag) Then

                        wl_EmpID = e.Node.Tag
                        wp_Clear()
                        wp_FillEmployeeName()
                        wp_Fill()
                        wl_TeamID = 0

                    Else
                        ' Otherwise the first character is dropped, and the rest, if numeric, is a
                        ' team ID, so a tag such as "X12" gives team 12. A non-numeric remainder
                        ' changes nothing. A Nothing or empty tag makes this line throw, and the
                        ' Catch below shows the message.
                        objectTag = e.Node.Tag.ToString.Substring(1)

                        If IsNumeric(objectTag) Then
                            wl_TeamID = objectTag
                            wp_Clear()
                            wp_FillTeamName()
                            wp_FillTeamData()
                            wl_EmpID = 0
                        End If
                    End If


                End If


            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' When this chart is handed data it cannot plot, it shows this centered dark-gray 12-point
    ''' bold message. Turning off best-fit keeps the font at that fixed size rather than scaling it
    ''' to the chart.
    ''' </summary>
    Private Sub ultraLossEnquiryChart_InvalidDataReceived(ByVal sender As System.Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraLossEnquiryChart.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub

    ''' <summary>
    ''' Gives the product pie the same fixed "Data Not Available." label as the loss-enquiry chart.
    ''' </summary>
    Private Sub ultraPieProductChart_InvalidDataReceived(ByVal sender As System.Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraPieProductChart.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub

    ''' <summary>
    ''' Gives the product-value pie the same fixed label and font settings when its data cannot be
    ''' plotted.
    ''' </summary>
    Private Sub ultraPieProductValue_InvalidDataReceived(ByVal sender As System.Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraPieProductValue.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub

    ''' <summary>
    ''' Gives the reason pie the same fixed label, so all four charts show the same message when
    ''' they have no usable data.
    ''' </summary>
    Private Sub ultraPieReasonChart_InvalidDataReceived(ByVal sender As System.Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraPieReasonChart.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub

End Class
