' Drives a report-viewing form whose left-hand tree chooses a report and whose right-hand grid
' shows the results. Load builds the tree for the licensed edition, hides toolbar items, and
' starts the date pickers on the current month but disabled. Each later change of report, date
' range or quick-date choice ends in wp_Query, which reads the selected node and the two date
' pickers. The toolbar and menu handlers then act on the grid that wp_Query filled: exporting it
' to a spreadsheet file, toggling filtering, grouping and summaries, or choosing its columns. The
' date pickers' Checked state is shared between these handlers: node selection, the quick-date
' items and the value-changed handler all set it.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System.ComponentModel
Imports Microsoft.Win32
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Rectangle

Imports System
Imports System.IO
Imports System.Security
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Math

Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class frmMyTeamReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads. It sets the icon, the date limits, the report tree and the
    ''' toolbar for the current edition, then the default date range; the Finally block puts the
    ''' cursor back even if a step throws.
    ''' </summary>
    Private Sub frmMyTeamReports_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try

            Me.Icon = My.Resources.GalbetiaLogo
            Me.Cursor = Cursors.WaitCursor

            ' For any license type other than the two listed, both pickers are capped one year
            ' after the license expiry date. A picker value set later beyond that cap makes
            ' DateTimePicker throw, and the Catch shows the message.
            If modLogin.lg_LicenseType <> 4 And modLogin.lg_LicenseType <> 0 Then
                dtpFromDate.MaxDate = DateAdd(DateInterval.Year, 1, og_License.ExpiryDate)
                dtpToDate.MaxDate = DateAdd(DateInterval.Year, 1, og_License.ExpiryDate)
            End If


            ' The edition chooses which report tree is built. The first group of editions builds
            ' either My Report or Team Report, depending on wl_ModID; the second group always
            ' builds the basic My Report. No other edition builds a tree here.
            Select Case modLogin.lg_Edition

                Case EnumEdition.ENT_SOL, EnumEdition.AUTO, EnumEdition.EXP, EnumEdition.PRO
                    If wl_ModID = EnumModules.MyReport Then
                        wp_CreateMyReport()
                        Me.Text = "My Report"
                        lblProDet.Visible = False
                        udmReport.ControlPanes(0).Text = "My Report"
                    Else
                        wp_CreateTeamReport()
                        Me.Text = "Team Report"
                        udmReport.ControlPanes(0).Text = "Team Report"
                    End If

                Case EnumEdition.STA, EnumEdition.VAL
                    wp_CreateBasicMyReport()
                    Me.Text = "My Report"
                    lblProDet.Visible = False
                    udmReport.ControlPanes(0).Text = "My Report"

            End Select

            ' Expects the tree builders above to have added at least one root node.
            tvReports.Nodes.Item(0).Expand()

            wp_CheckRightsOnLoad()

            ' Toolbar item 3 is shown only for EXP. STA, ENT_SOL and VAL also hide the options
            ' dropdown.
            Select Case modLogin.lg_Edition

                Case EnumEdition.EXP
                    TlStrip.Items(3).Visible = True
                Case EnumEdition.STA, EnumEdition.ENT_SOL, EnumEdition.VAL
                    TlStrip.Items(3).Visible = False
                    tsddbOptions.Visible = False
                Case Else
                    TlStrip.Items(3).Visible = False
            End Select

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            ' The month range is filled through ByRef arguments. Setting the values raises
            ' dtpDate_ValueChanged, which also marks the pickers checked.
            Call modLogin.wp_GetThisMonthDate(ld_FromDate, ld_ToDate)

            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate

            ' Date controls stay disabled until tvReports_AfterSelect picks a report that takes a
            ' date range.
            dtpFromDate.Enabled = False
            dtpToDate.Enabled = False

            lblFromDate.Enabled = False
            lblToDate.Enabled = False

            btnDates.Enabled = False
            btnShow.Enabled = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

    ''' <summary>
    ''' Clears the form-level ObjFrmMyTeamReports variable so that it no longer refers to this form
    ''' once it closes.
    ''' </summary>
    Private Sub frmMyTeamReports_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Try
            ObjFrmMyTeamReports = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Exports the grid to a new .xls file under C:\Temp\EQMS, then opens that file. Nothing
    ''' happens when the selected node has tag 0 or the grid has no rows.
    ''' </summary>
    Private Sub btnExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportToExcel.Click

        Me.Cursor = Cursors.WaitCursor

        Dim time As String
        Dim folder As String
        Dim ReportName As String
        Dim date_ As String

        Try

            ' Tag is an Object; Option Strict Off lets it be compared with 0 directly. Because Or
            ' does not short-circuit, both tests always run.
            If tvReports.SelectedNode.Tag = 0 Or ultragrdReports.Rows.Count = 0 Then
                Cursor = Cursors.Arrow
                Exit Sub
            End If

            date_ = Date.Now.ToShortDateString
            time = Date.Now.ToLongTimeString
            ReportName = tvReports.SelectedNode.Text

            ' Slashes and colons cannot appear in Windows file names, so they become underscores;
            ' for example a time of 10:05:30 becomes 10_05_30. The seconds in the name keep
            ' repeated exports apart.
            date_ = date_.Replace("/", "_")
            time = time.Replace(":", "_")
            folder = "C:\Temp\EQMS"

            If Not Directory.Exists(folder) Then
                Directory.CreateDirectory(folder)
            End If

            ' The report name is the node's display text, used as it stands in the file name.
            Dim xlfilepath As String = folder & "\EQMS_" & ReportName & "_" & date_ & "_" & time & ".xls"

            excelExportsReports.Export(ultragrdReports, xlfilepath)

            MsgBox("Data exported to Excel ! Filename: " & xlfilepath, MsgBoxStyle.Information, "Export Report")

            Call wp_OpenExcelDoc(xlfilepath)

            date_ = Nothing
            time = Nothing
            xlfilepath = Nothing

            GC.Collect()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Runs each time a tree node is selected. The node's Tag is its query number: it decides
    ''' whether date filtering applies, and then the report is run again.
    ''' </summary>
    Private Sub tvReports_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvReports.AfterSelect

        Me.Cursor = Cursors.WaitCursor

        Dim li_Query As Integer
        Dim lo_ConditionBuilder As ClsConditionBuilder
        Dim ls_SQL As String
        Dim ls_formName As String

        Try

            ' Option Strict Off converts the Object tag to Integer here. A tag that is not numeric
            ' throws, and the Catch shows the message.
            li_Query = tvReports.SelectedNode.Tag

            lblHeading.Text = tvReports.SelectedNode.Text

            ' The tags listed here run without a date range. Their date controls are disabled and
            ' both pickers unchecked. Every other tag enables the controls and checks both
            ' pickers, keeping whatever dates they already hold.
            Select Case li_Query
                Case 22, 25, 0, 1, 1001, 2001, 3001, 4001, 5001, 9, 17, 18

                    lblFromDate.Enabled = False
                    dtpFromDate.Enabled = False
                    lblToDate.Enabled = False
                    dtpToDate.Enabled = False
                    btnDates.Enabled = False
                    btnShow.Enabled = False

                    dtpFromDate.Checked = False
                    dtpToDate.Checked = False


                Case Else

                    lblFromDate.Enabled = True
                    dtpFromDate.Enabled = True
                    lblToDate.Enabled = True
                    dtpToDate.Enabled = True
                    btnDates.Enabled = True
                    btnShow.Enabled = True

                    dtpFromDate.Checked = True
                    dtpToDate.Checked = True

            End Select

            ' The picker state is set before the query runs, so the query uses the mode just
            ' chosen.
            Call wp_Query()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Does the same export as the Export button, to the same folder with the same naming. It skips
    ''' only when the grid is empty; it has no tag 0 check.
    ''' </summary>
    Private Sub tsbExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExportToExcel.Click

        Me.Cursor = Cursors.WaitCursor

        Dim ls_ExportFilename As String
        Dim ls_ExportFolder As String
        Dim ls_reportName As String
        Dim ls_time As String
        Dim ls_date As String

        Try

            If ultragrdReports.Rows.Count = 0 Then
                Cursor = Cursors.Arrow
                Exit Sub
            End If

            ' Joining with "" turns a Nothing value into an empty string before Replace is called.
            ls_date = "" & Date.Now.ToShortDateString & ""
            ls_time = "" & Date.Now.ToLongTimeString & ""
            ls_reportName = "" & tvReports.SelectedNode.Text & ""

            ls_date = ls_date.Replace("/", "_")
            ls_time = ls_time.Replace(":", "_")
            ls_ExportFolder = "C:\Temp\EQMS"

            If Not Directory.Exists(ls_ExportFolder) Then
                Directory.CreateDirectory(ls_ExportFolder)
            End If

            ls_ExportFilename = "" & ls_ExportFolder & "\EQMS_" & ls_reportName & "_" & ls_date & "_" & ls_time & ".xls" & ""

            excelExportsReports.Export(ultragrdReports, ls_ExportFilename)

            MsgBox("Data exported to Excel ! Filename: " & ls_ExportFilename, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Export Report")

            wp_OpenExcelDoc(ls_ExportFilename)

            ls_date = Nothing
            ls_time = Nothing
            ls_ExportFilename = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Toggles the grid's row filtering. The menu check mark and the grid setting change together
    ''' so they stay in step; an Indeterminate state changes neither.
    ''' </summary>
    Private Sub tsmiFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiFilter.Click

        Try

            If tsmiFilter.CheckState = CheckState.Checked Then

                tsmiFilter.CheckState = CheckState.Unchecked
                ultragrdReports.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

            ElseIf tsmiFilter.CheckState = CheckState.Unchecked Then

                tsmiFilter.CheckState = CheckState.Checked
                ultragrdReports.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Switches between a plain horizontal band view and the OutlookGroupBy view, which shows a
    ''' group-by area above the grid; the check mark tracks which view is active.
    ''' </summary>
    Private Sub tsmiGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiGroup.Click

        Try

            If tsmiGroup.CheckState = CheckState.Checked Then

                tsmiGroup.CheckState = CheckState.Unchecked
                ultragrdReports.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.Horizontal

            ElseIf tsmiGroup.CheckState = CheckState.Unchecked Then

                tsmiGroup.CheckState = CheckState.Checked
                ultragrdReports.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Turns row summaries on or off, keeping the menu check mark in step with the grid setting.
    ''' </summary>
    Private Sub tsmiAggregate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAggregate.Click

        Try

            If tsmiAggregate.CheckState = CheckState.Checked Then

                tsmiAggregate.CheckState = CheckState.Unchecked
                ultragrdReports.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.False

            ElseIf tsmiAggregate.CheckState = CheckState.Unchecked Then

                tsmiAggregate.CheckState = CheckState.Checked
                ultragrdReports.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.True

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Opens a column chooser for the grid, and only when it has rows, so that band 0 and its
    ''' columns exist.
    ''' </summary>
    Private Sub tsbFieldChooser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFieldChooser.Click

        Try

            If ultragrdReports.Rows.Count > 0 Then

                ' Making the form the dialog's owner keeps the dialog above it. Show rather than
                ' ShowDialog leaves the grid usable while columns are ticked on or off.
                Dim dlg As New Infragistics.Win.UltraWinGrid.ColumnChooserDialog
                dlg.Owner = Me

                With dlg.ColumnChooserControl
                    .SourceGrid = ultragrdReports
                    .CurrentBand = ultragrdReports.DisplayLayout.Bands(0)
                    .Style = Infragistics.Win.UltraWinGrid.ColumnChooserStyle.AllColumnsWithCheckBoxes
                    ' Lists the columns of every band, not just band 0, each with a checkbox that
                    ' hides or shows it.
                    .MultipleBandSupport = Infragistics.Win.UltraWinGrid.MultipleBandSupport.DisplayColumnsFromAllBands
                End With

                dlg.Show()
                dlg.Text = "Field Chooser"

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Drops the quick-dates menu from the Dates button.
    ''' </summary>
    Private Sub btnDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDates.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim Point As Point
            Point = New Point

            ' The offset is in the button's client coordinates, so the menu opens 2 pixels in from
            ' the button's top-left corner.
            Point.X = 2
            Point.Y = 2

            Me.Cmsquickdates.Show(Me.btnDates, Point)

            Point = New Point

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Runs the selected report again with the dates currently in the pickers.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            wp_Query()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Each quick-date handler follows the same pattern. A modLogin helper fills the range through
    ''' ByRef arguments, the values go into the pickers, and the report runs again. Setting the
    ''' values raises dtpDate_ValueChanged, which checks both pickers.
    ''' </summary>
    Private Sub tsmithisweek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmithisweek.Click

        Me.Cursor = Cursors.WaitCursor

        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try

            Call modLogin.wp_GetCurrentWeekDate(ld_FromDate, ld_ToDate)

            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate

            wp_Query()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Same pattern as the this-week item, using the previous week's range.
    ''' </summary>
    Private Sub tsmiLastWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastWeek.Click

        Me.Cursor = Cursors.WaitCursor

        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try

            Call modLogin.wp_GetLastWeekDate(ld_FromDate, ld_ToDate)

            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate

            wp_Query()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Same pattern, using the current month, which is also the range Load starts with.
    ''' </summary>
    Private Sub tsmiThisMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisMonth.Click

        Me.Cursor = Cursors.WaitCursor

        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try

            Call modLogin.wp_GetThisMonthDate(ld_FromDate, ld_ToDate)

            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate

            wp_Query()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Same pattern, using the previous month.
    ''' </summary>
    Private Sub tsmiLastMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastMonth.Click

        Me.Cursor = Cursors.WaitCursor
        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try

            Call modLogin.wp_GetLastMonthDate(ld_FromDate, ld_ToDate)

            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate

            wp_Query()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Same pattern, using the current year. A value past the MaxDate cap set at Load throws, and
    ''' the Catch reports it.
    ''' </summary>
    Private Sub tsmiThisYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisYear.Click

        Me.Cursor = Cursors.WaitCursor
        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try

            Call modLogin.wp_GetThisYearDate(ld_FromDate, ld_ToDate)

            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate

            wp_Query()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Same pattern, using the previous year.
    ''' </summary>
    Private Sub tsmiLastYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastYear.Click

        Me.Cursor = Cursors.WaitCursor
        Dim ld_FromDate As Date
        Dim ld_ToDate As Date

        Try

            Call modLogin.wp_GetLastYearDate(ld_FromDate, ld_ToDate)

            dtpFromDate.Value = ld_FromDate
            dtpToDate.Value = ld_ToDate

            wp_Query()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Runs the report with both pickers unchecked instead of with a range; the picker values
    ''' themselves are left as they are.
    ''' </summary>
    Private Sub tsmiAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAll.Click

        Try
            ' Unchecked pickers are the state that reports without a date range also use.
            dtpFromDate.Checked = False
            dtpToDate.Checked = False
            wp_Query()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' One handler serves both pickers, so any change of value, by the user or by code, re-checks
    ''' the picker that raised it. Choosing a date therefore always turns that picker's filter back
    ''' on.
    ''' </summary>
    Private Sub dtpDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFromDate.ValueChanged, dtpToDate.ValueChanged
        CType(sender, DateTimePicker).Checked = True
    End Sub

End Class
