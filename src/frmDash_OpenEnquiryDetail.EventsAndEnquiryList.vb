' Shows the open enquiries of one employee or of one team, chosen from a tree view. Each selection
' in the tree sets wl_EmpID or wl_TeamID, clears the detail fields, loads the employee or team
' name, fills grdEnquiry through wp_Fill and then calls wp_FillData. Clicking a grid row clears
' the fields again and hands that row's enquiry number to wp_Retrieve. The first selection is
' raised while the form loads; it uses the IDs the caller set through the properties, and wb_Flag
' marks that pass. Every handler catches any exception and shows it in a message box, so a failed
' query leaves the form open with whatever was already loaded.
#Region " Imported NameSpace "
Imports System
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Shared.Styles
#End Region

Partial Public Class frmDash_OpenEnquiryDetail
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' WithEvents is needed so the Handles clauses below can attach the invalid-data handlers to
    ''' these charts.
    ''' </summary>
    Private WithEvents ultraProdCountChart As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ultraProductValueChart As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ultraLineNewEnqChart As Infragistics.Win.UltraWinChart.UltraChart

#Region "Form Level Variable"
    '*******************************2.Form Level Variables*****************************************************************
    Public Property FromDate() As Object
        Get
            ' Reads and writes the shared field ls_FromDate; the property is typed Object, so any
            ' value is stored as given, without conversion.
            FromDate = ls_FromDate
        End Get
        Set(ByVal value As Object)
            ls_FromDate = value
        End Set

    End Property
    ''' <summary>
    ''' Same pattern as FromDate, backed by ls_ToDate.
    ''' </summary>
    Public Property ToDate() As Object
        Get
            ToDate = ls_ToDate
        End Get
        Set(ByVal value As Object)
            ls_ToDate = value
        End Set

    End Property
    ''' <summary>
    ''' The caller sets this before the form loads, because the first tree selection reads wl_EmpID
    ''' instead of a node Tag; wp_Fill treats any nonzero employee ID as taking precedence over the
    ''' team ID.
    ''' </summary>
    Public Property wlEmpID() As Object
        Get
            wlEmpID = wl_EmpID
        End Get
        Set(ByVal value As Object)
            wl_EmpID = value
        End Set
    End Property
    ''' <summary>
    ''' Team counterpart of wlEmpID; wp_Fill looks at wl_TeamID only when wl_EmpID is zero.
    ''' </summary>
    Public Property wlTeamID() As Object
        Get
            wlTeamID = wl_TeamID
        End Get
        Set(ByVal value As Object)
            wl_TeamID = value
        End Set
    End Property

#End Region

#Region "Form Load Event"
    '*******************************3.Form Load Event**********************************************************************
    Private Sub frmDash_OpenEnquiryDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Must be set before SelectedNode is assigned below: that assignment raises
            ' AfterSelect, and the flag makes that first pass use the IDs passed in through the
            ' properties rather than the node's Tag.
            wb_Flag = True
            ' Builds the nodes that the selection below indexes; if the tree has no root or the
            ' root has no child, Nodes(0).Nodes(0) throws and the Catch shows the message.
            wp_CreateTreeViewDashBoard()
            ' Pins the first docked pane so it stays open instead of auto-hiding.
            UltraDockManager1.ControlPanes(0).Pinned = True
            treeviewDashBoard.Focus()
            treeviewDashBoard.SelectedNode = treeviewDashBoard.Nodes(0).Nodes(0)
            ' Appends two spaces and today's date, as two-digit day, abbreviated month name and
            ' four-digit year, to whatever caption the label already holds.
            lblTillDate.Text = lblTillDate.Text & "  " & Format(Now, "dd-MMM-yyyy")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Interface Members"
    '*******************************8.Interface Members********************************************************************
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add
    End Sub

    ''' <summary>
    ''' Empties the three shared DataTables and every detail field, so no values from the previously
    ''' shown enquiry survive; each reload path calls this before loading new data.
    ''' </summary>
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            odt_RetEnquiry.Clear()
            dt_EnqProdDetail.Clear()
            dt_FollowUpDetail.Clear()
            txtAddress.Text = ""
            txtAttendedBy.Text = ""
            txtEmailId.Text = ""
            txtEnquiryNo.Text = ""
            txtMobileNo.Text = ""
            txtName.Text = ""
            txtReferredBy.Text = ""
            txtRemarks.Text = ""
            txtTelNo.Text = ""
            txtWebsite.Text = ""
            txtNextFollowupDate.Text = ""
            txtNextFollowupRemarks.Text = ""
            txtNextFollowupTime.Text = ""
            txtCustomerType.Text = ""
            txtSource.Text = ""
            txtPriority.Text = ""
            txtContactPerson.Text = ""
            txtRegion.Text = ""
            txtTime.Text = ""
            txtDate.Text = ""
            txtAmount.Text = ""
            txtStatus.Text = ""
            lblCusname.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub

    ''' <summary>
    ''' Loads open enquiries (enqStatus_syscID = 0) into grdEnquiry, either for the current employee
    ''' or, when wl_EmpID is zero, for the current team. If both IDs are zero, no query runs.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            Dim ls_FillSQL As String = String.Empty
            Dim odt_RetData As New DataTable
            If wl_EmpID <> 0 Then
                ' lg_Edition chooses the SQL dialect. Editions 1, 2, 3 and 6 format values with
                ' format(); editions 4 and 7 use T-SQL convert() and substring(). Both branches
                ' return the same five columns in the same order.
                Select Case lg_Edition
                    Case 1, 2, 3, 6
                        ls_FillSQL = "SELECT Enquiry.enqID AS [Enquiry No], " & _
                                     "Enquiry.enqName AS [Customer], " & _
                                     "format(Enquiry.enqNextFupDate,'dd-MM-yyyy') AS [Next Followup Date], " & _
                                     " format(Enquiry.enqNextFupTime,'HH:mm') AS [Next Followup Time], " & _
                                     "Enquiry.enqNextFupRemarks AS [Next Followup Remarks] " & _
                                     "FROM(Enquiry)" & _
                                     " WHERE Enquiry.enqStatus_syscID=0" & _
                                     " AND Enquiry.empID=" & wl_EmpID & _
                                     " ORDER by Enquiry.EnqId"
                    Case 4, 7
                        ' Style 111 renders the date as yyyy/mm/dd, unlike the dd-MM-yyyy of the
                        ' other branch. Style 108 renders the time as hh:mi:ss, and substring
                        ' keeps its first five characters, so 14:30:00 becomes 14:30.
                        ls_FillSQL = "SELECT Enquiry.enqID AS [Enquiry No], " & _
                                     "Enquiry.enqName AS [Customer], " & _
                                     "convert(varchar,Enquiry.enqNextFupDate,111) AS [Next Followup Date], " & _
                                     " substring(convert(varchar,Enquiry.enqNextFupTime,108),1,5) AS [Next Followup Time], " & _
                                     "Enquiry.enqNextFupRemarks AS [Next Followup Remarks] " & _
                                     "FROM Enquiry" & _
                                     " WHERE Enquiry.enqStatus_syscID=0" & _
                                     " AND Enquiry.empID=" & wl_EmpID & _
                                     " ORDER by Enquiry.EnqId"

                End Select
                ' Runs the statement through the shared data store and fills odt_RetData with the
                ' result rows.
                clsDataStore.Access.FillStatement(ls_FillSQL, odt_RetData)
                ls_FillSQL = Nothing
            ElseIf wl_TeamID <> 0 Then
                Select Case lg_Edition
                    Case 1, 2, 3, 6
                        ' The team's enquiries are the union of two sets: those owned by employees
                        ' listed in TeamEmployee for this TID, and those owned by employees listed
                        ' in Team for the same TID. UNION drops rows both halves return, so an
                        ' enquiry whose owner is in both lists appears once. The outer select
                        ' renames the unspaced inner aliases to the spaced grid headings.
                        ls_FillSQL = "SELECT EnquiryNo AS [Enquiry No],Customer,NextFollowupDate AS [Next Followup Date], " & _
                                     "NextFollowupTime AS [Next Followup Time]," & _
                                     "NextFollowupRemarks AS [Next Followup Remarks] " & _
                                     "FROM ( " & _
                                     "SELECT Enquiry.enqID AS [EnquiryNo], " & _
                                     "Enquiry.enqName AS [Customer], " & _
                                     "format(Enquiry.enqNextFupDate,'dd-MM-yyyy') AS [NextFollowupDate], " & _
                                     " format(Enquiry.enqNextFupTime,'HH:mm') AS [NextFollowupTime], " & _
                                     "Enquiry.enqNextFupRemarks AS [NextFollowupRemarks] " & _
                                     "FROM Enquiry WHERE Enquiry.enqStatus_syscID=0" & _
                                     " AND Enquiry.empID IN (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ") UNION " & _
                                     " SELECT Enquiry.enqID AS [EnquiryNo], " & _
                                     "Enquiry.enqName AS [Customer], " & _
                                     "format(Enquiry.enqNextFupDate,'dd-MM-yyyy') AS [NextFollowupDate], " & _
                                     " format(Enquiry.enqNextFupTime,'HH:mm') AS [NextFollowupTime], " & _
                                     "Enquiry.enqNextFupRemarks AS [NextFollowupRemarks] " & _
                                     "FROM Enquiry WHERE Enquiry.enqStatus_syscID=0" & _
                                     " AND Enquiry.empID IN (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")) ORDER BY EnquiryNo"
                    Case 4, 7
                        ' Same union as the other dialect. The derived table carries the alias T
                        ' because T-SQL requires a name for a subquery used in FROM.
                        ls_FillSQL = "SELECT EnquiryNo AS [Enquiry No],Customer,NextFollowupDate AS [Next Followup Date], " & _
                                     "NextFollowupTime AS [Next Followup Time]," & _
                                     "NextFollowupRemarks AS [Next Followup Remarks] " & _
                                     "FROM ( " & _
                                     "SELECT Enquiry.enqID AS [EnquiryNo], " & _
                                     "Enquiry.enqName AS [Customer], " & _
                                     "convert(varchar,Enquiry.enqNextFupDate,111) AS [NextFollowupDate], " & _
                                     " substring(convert(varchar,Enquiry.enqNextFupTime,108),1,5) AS [NextFollowupTime], " & _
                                     "Enquiry.enqNextFupRemarks AS [NextFollowupRemarks] " & _
                                     "FROM Enquiry WHERE Enquiry.enqStatus_syscID=0" & _
                                     " AND Enquiry.empID IN (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ") UNION " & _
                                     " SELECT Enquiry.enqID AS [EnquiryNo], " & _
                                     "Enquiry.enqName AS [Customer], " & _
                                     "convert(varchar,Enquiry.enqNextFupDate,111) AS [NextFollowupDate], " & _
                                     " substring(convert(varchar,Enquiry.enqNextFupTime,108),1,5) AS [NextFollowupTime], " & _
                                     "Enquiry.enqNextFupRemarks AS [NextFollowupRemarks] " & _
                                     "FROM Enquiry WHERE Enquiry.enqStatus_syscID=0" & _
                                     " AND Enquiry.empID IN (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")) AS T ORDER BY EnquiryNo"
                End Select
                clsDataStore.Access.FillStatement(ls_FillSQL, odt_RetData)
                ls_FillSQL = Nothing
            End If
            ' With no rows the grid is bound to the empty table and the column setup is skipped.
            grdEnquiry.DataSource = odt_RetData
            ' Columns 0 to 4 follow the order of the select list, so any change to the SELECT
            ' statements must be mirrored in these settings.
            If odt_RetData.Rows.Count > 0 Then
                With grdEnquiry
                    .Columns(0).HeaderText = "Enquiry No"
                    .Columns(0).ReadOnly = True
                    .Columns(0).Resizable = DataGridViewTriState.True
                    .Columns(0).Width = 90
                    .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                    .Columns(1).HeaderText = "Customer"
                    .Columns(1).ReadOnly = True
                    .Columns(1).Resizable = DataGridViewTriState.True
                    .Columns(1).Width = 300
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                    .Columns(2).HeaderText = "Next Followup Date"
                    .Columns(2).ReadOnly = True
                    .Columns(2).Resizable = DataGridViewTriState.True
                    .Columns(2).Width = 130
                    .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                    .Columns(3).HeaderText = "Next Followup Time"
                    .Columns(3).ReadOnly = True
                    .Columns(3).Resizable = DataGridViewTriState.True
                    .Columns(3).Width = 130
                    .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                    .Columns(4).HeaderText = "Next Followup Remarks"
                    .Columns(4).ReadOnly = True
                    .Columns(4).Resizable = DataGridViewTriState.True
                    .Columns(4).Width = 190
                    .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "GRID EVENTS"
    Private Sub grdEnquiry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEnquiry.CellClick
        Try
            ' With no rows there is no current row to read, so the click is ignored.
            If grdEnquiry.RowCount = 0 Then Exit Sub
            wp_Clear()
            ' Column 0 holds the enquiry number, which CInt converts for wl_EnqID before
            ' wp_Retrieve loads that enquiry. The row read is the grid's current row, not
            ' e.RowIndex.
            wl_EnqID = CInt(grdEnquiry.Item(0, grdEnquiry.CurrentRow.Index).Value)
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "TREEVIEW EVENTS"
    ''' <summary>
    ''' Drives every reload of the form. The first pass, raised during Load, works from the IDs
    ''' passed in; later passes work from the selected node's Tag. The wait cursor stays shown while
    ''' the queries run.
    ''' </summary>
    Private Sub treeviewDashBoard_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeviewDashBoard.AfterSelect
        Me.Cursor = Cursors.WaitCursor
        Dim lo_NodeTag As Object
        Try
            ' On the first pass, wlTeamID = 0 loads the employee view and wl_EmpID = 0 loads the
            ' team view. If both are zero, both blocks run, one after the other.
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
                ' Cleared here so that every later selection is driven by the node's Tag.
                wb_Flag = False
            ElseIf wb_Flag = False Then
                lo_NodeTag = e.Node.Tag
                ' A numeric Tag is an employee ID. The team ID is reset to zero so that wp_Fill
                ' takes the employee branch.
                If IsNumeric(lo_NodeTag) Then
                    wl_EmpID = e.Node.Tag
                    wl_TeamID = 0
                    wp_Clear()
                    wp_FillEmployeeName()
                    wp_Fill()
                    wp_FillData()
                Else
                    ' Otherwise the first character of the Tag is dropped, and the rest must be
                    ' numeric to count as a team ID; for example, a Tag of "T12" gives 12. Tags
                    ' that fail both tests leave the form unchanged. A node with no Tag throws on
                    ' ToString, and the Catch shows the message.
                    lo_NodeTag = e.Node.Tag.ToString.Substring(1)
                    If IsNumeric(lo_NodeTag) Then
                        ' The employee ID is set to zero next, because wp_Fill checks wl_EmpID
                        ' first and would otherwise still show the previous employee.
                        wl_TeamID = lo_NodeTag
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
        ' This line sits outside the Try, and the Catch absorbs every exception, so the arrow
        ' cursor comes back after success and after an error alike.
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Chart Events for Handling Invalid Data"

    ''' <summary>
    ''' Replaces the chart's built-in message for unusable data with a centred, dark-grey, bold
    ''' "Data Not Available." label; the handlers below apply the same styling to the other charts.
    ''' </summary>
    Private Sub ultraLineNewEnqChart_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraLineNewEnqChart.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
    End Sub
    ''' <summary>
    ''' Same label styling for the product count chart.
    ''' </summary>
    Private Sub ultraProdCountChart_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraProdCountChart.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Same label styling for the product value chart.
    ''' </summary>
    Private Sub ultraProductValueChart_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraProductValueChart.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Same label styling for the source chart.
    ''' </summary>
    Private Sub ultraSourceChart_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraSourceChart.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
    End Sub
#End Region

End Class
