''' <summary>
''' Builds a read-only dashboard of enquiry figures for the teams whose Team.empID equals gl_EmpID.
''' On Load, wp_Fill runs six queries in turn: five fill grids and the last feeds the ucSOE chart.
''' Four of those grids get a Total row, computed from their own rows and appended last. Of the
''' IMaster members, only wp_Fill has a body. The LostFocus handler and Button1 later bold each
''' grid's last row, so they depend on wp_Fill having put the Total row there. Closing the form
''' clears objfrmTeamDashboard.
''' </summary>
Public Class frmTeamDashboard
    Implements IMaster
#Region " MasterForm functions "
    ''' <summary>
    ''' The empty body returns the default Boolean value, False.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
    End Function
    Private Sub wp_Add() Implements IMaster.wp_Add
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear
    End Sub
    Private Sub wp_Delete() Implements IMaster.wp_Delete
    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
    End Sub

    ''' <summary>
    ''' Each section builds its SQL text, fills a fresh DataTable and binds it before setting column
    ''' widths, since the columns exist only after binding. One shared Catch means an error in any
    ''' section skips all later sections, while grids bound earlier keep their data.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim dsSource As New DataTable
        Dim dtPFFup As New DataTable
        Dim bobj As New ClsConditionBuilder
        Dim ld_FromDate As Object
        Try
            Dim strQuery As String
            Dim strQuery2 As String, strQuery3 As String, strFullQry As String
            Dim drPFFup As DataRow, drOpen As DataRow, drBooked As DataRow, drNew As DataRow

            ' Counts open enquiries (status 0) per employee. The builder then adds the team filter
            ' and a due-date filter of enqNextFupDate on or before today.
            strQuery = "SELECT Employee.empName AS [Employee],COUNT(Enquiry.enqID) AS [Count] FROM ((Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID) LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) LEFT JOIN Team ON Team.tID = TeamEmployee.tID WHERE enqStatus_syscID = 0"
            bobj.BaseQuery = strQuery
            bobj.Add("Team.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            bobj.Add("enqNextFupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, Today, Nothing, True)
            ' GROUP BY is appended after GetQuery, so the added conditions stay ahead of the
            ' grouping clause.
            strQuery = bobj.GetQuery()
            strQuery += " GROUP BY Employee.empName"
            clsDataStore.Access.FillStatement(strQuery, dtPFFup)
            ' The total is computed before the new row is added, so it sums only the grouped rows.
            ' If the query returns no rows, SUM yields DBNull and the Total row shows an empty
            ' count.
            drPFFup = dtPFFup.NewRow
            drPFFup("Count") = dtPFFup.Compute("SUM(Count)", "")
            drPFFup("Employee") = "Total"
            dtPFFup.Rows.Add(drPFFup)
            grdPFFollowup.DataSource = dtPFFup
            With grdPFFollowup
                .Columns(0).Width = 120
                .Columns(1).Width = 100
            End With

            ' A new DataTable is needed here; refilling the old one would merge this query's rows
            ' into the previous grid's data.
            dtPFFup = New DataTable
            ' Counts enquiries per employee with enqDate from the first of the current month to
            ' today, without the open-status filter.
            strQuery = "SELECT Employee.empName AS [Employee],COUNT(Enquiry.enqID) AS [Count] FROM ((Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID) LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) LEFT JOIN Team ON Team.tID = TeamEmployee.tID WHERE Team.empID = " & gl_EmpID & ""
            bobj = New ClsConditionBuilder
            bobj.BaseQuery = strQuery
            ' The month start is built as text: for month 3 of year Y it is "Y/3/01", with no zero
            ' padding on the month.
            bobj.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, Today.Year & "/" & Today.Month & "/01", Today, True)
            strQuery = bobj.GetQuery()
            strQuery += " GROUP BY Employee.empName"
            clsDataStore.Access.FillStatement(strQuery, dtPFFup)
            drNew = dtPFFup.NewRow
            drNew("Count") = dtPFFup.Compute("SUM(Count)", "")
            drNew("Employee") = "Total"
            dtPFFup.Rows.Add(drNew)
            grdRecentEnquiry.DataSource = dtPFFup
            With grdRecentEnquiry
                .Columns(0).Width = 120
                .Columns(1).Width = 100
            End With

            dtPFFup = New DataTable
            ' Lists enquiries with status 1 whose enqStatusDate falls in the current month, newest
            ' first. This grid is not grouped.
            strQuery = "SELECT Employee.empName AS [Employee],Enquiry.enqStatusDate AS [Booked Date], Enquiry.enqName AS [Customer],enqBookedAmount AS [Amount]  FROM (((Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID) LEFT JOIN Customer ON Customer.cusID = Enquiry.cusID) LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) LEFT JOIN Team ON Team.tID = TeamEmployee.tID WHERE Team.empID = " & gl_EmpID & " AND enqstatus_syscID= 1"
            bobj = New ClsConditionBuilder
            bobj.BaseQuery = strQuery
            bobj.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, Today.Year & "/" & Today.Month & "/01", Today, True)
            strQuery = bobj.GetQuery()
            strQuery += " ORDER BY enqStatusDate DESC "
            clsDataStore.Access.FillStatement(strQuery, dtPFFup)
            ' Only Amount and Employee are set on the Total row, so its Booked Date and Customer
            ' cells stay empty.
            drBooked = dtPFFup.NewRow
            drBooked("Amount") = dtPFFup.Compute("SUM(Amount)", "")
            drBooked("Employee") = "Total"
            dtPFFup.Rows.Add(drBooked)
            grdRBEnquiry.DataSource = dtPFFup
            With grdRBEnquiry
                .Columns(0).Width = 100
                .Columns(1).Width = 120
                .Columns(2).Width = 120
                .Columns(3).Width = 100
            End With

            dtPFFup = New DataTable
            ' Covers every open enquiry of the team with no date filter. The conditions and GROUP
            ' BY are written inline, so no builder is used.
            strQuery = "SELECT Employee.empName AS [Employee],COUNT(Enquiry.enqID) AS [Count], SUM(Enquiry.enqAmount) AS [Amount] FROM ((Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID) LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) LEFT JOIN Team ON Team.tID = TeamEmployee.tID WHERE Team.empID = " & gl_EmpID & " AND enqstatus_syscID = 0  GROUP BY Employee.empName "
            clsDataStore.Access.FillStatement(strQuery, dtPFFup)
            ' Both Count and Amount are totalled, again before the row is added. For example,
            ' grouped rows of 2/100 and 3/50 give a Total row of 5/150.
            drOpen = dtPFFup.NewRow
            drOpen("Count") = dtPFFup.Compute("SUM(Count)", "")
            drOpen("Amount") = dtPFFup.Compute("SUM(Amount)", "")
            drOpen("Employee") = "Total"
            dtPFFup.Rows.Add(drOpen)
            grdEmpWiseOpenEnq.DataSource = dtPFFup
            With grdEmpWiseOpenEnq
                .Columns(0).Width = 120
                .Columns(1).Width = 100
                .Columns(2).Width = 100
            End With

            ' The recent-documents window runs from seven days before today up to today, and all
            ' three sub-queries below share it.
            ld_FromDate = Today.AddDays(-7)
            bobj = New ClsConditionBuilder
            ' The three SELECTs (attachments, FTP entries, links) must keep the same five columns
            ' in the same order, because they are joined with UNION ALL.
            strQuery = "SELECT Employee.empName AS [Employee],Enquiry.enqID AS [Enquiry No], eaDate AS [Date],usrChild.usrcName AS [Type],eaRemarks AS [Remarks] FROM ((((EnquiryAttachment  LEFT JOIN usrChild ON usrChild.usrcID = EnquiryAttachment.eaType_usrcID )  LEFT JOIN Enquiry ON Enquiry.enqID = EnquiryAttachment.enqID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID) LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) LEFT JOIN Team ON Team.tID = TeamEmployee.tID WHERE Team.empID = " & gl_EmpID & ""
            bobj.BaseQuery = strQuery
            bobj.Add("eaDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ld_FromDate, Today, True)
            strQuery = bobj.GetQuery()
            ' The UNION ALL separator goes after each builder's output, so every part's own date
            ' condition stays inside its own SELECT.
            strQuery += " UNION ALL "
            strQuery2 = " SELECT Employee.empName AS [Employee],Enquiry.enqID AS [Enquiry No], efDate AS [Date],usrChild.usrcName AS [Type],efRemarks AS [Remarks] FROM ((((EnquiryFTP  LEFT JOIN usrChild ON usrChild.usrcID = EnquiryFTP.efType_usrcID )  LEFT JOIN Enquiry ON Enquiry.enqID = EnquiryFTP.enqID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID) LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) LEFT JOIN Team ON Team.tID = TeamEmployee.tID WHERE Team.empID = " & gl_EmpID & ""
            bobj = New ClsConditionBuilder
            bobj.BaseQuery = strQuery2
            bobj.Add("efDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ld_FromDate, Today, True)
            strQuery2 = bobj.GetQuery()
            strQuery2 += " UNION ALL "
            strQuery3 = " SELECT Employee.empName AS [Employee],Enquiry.enqID AS [Enquiry No], elDate AS [Date],usrChild.usrcName AS [Type],elRemarks AS [Remarks] FROM ((((EnquiryLink  LEFT JOIN usrChild ON usrChild.usrcID = EnquiryLink.elType_usrcID )  LEFT JOIN Enquiry ON Enquiry.enqID = EnquiryLink.enqID) LEFT JOIN Employee ON Employee.empID = Enquiry.empID) LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) LEFT JOIN Team ON Team.tID = TeamEmployee.tID WHERE Team.empID = " & gl_EmpID
            bobj = New ClsConditionBuilder
            bobj.BaseQuery = strQuery3
            bobj.Add("elDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ld_FromDate, Today, True)
            strQuery3 = bobj.GetQuery()
            ' Plain concatenation works only because the first two parts already end in " UNION
            ' ALL ".
            strFullQry = strQuery + strQuery2 + strQuery3
            ' This overload returns the table, which is bound directly. No Total row is added, so
            ' the LostFocus bolding skips this grid.
            grdRecentDocuments.DataSource = clsDataStore.Access.FillStatement(strFullQry)
            With grdRecentDocuments
                .Columns(0).Width = 80
                .Columns(1).Width = 100
                .Columns(2).Width = 80
                .Columns(3).Width = 100
                .Columns(4).Width = 100
            End With

            ' Counts enquiries per source in the current month. The [%] column is the constant
            ' 0.01 for every row.
            strQuery = "SELECT usrChild.usrcName AS [Source],Count(Enquiry.enqID) AS [Count], 0.01 AS [%]  FROM ((Enquiry  LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID) LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID)  LEFT JOIN Team ON Team.tID = TeamEmployee.tID WHERE Team.empID = " & gl_EmpID
            bobj = New ClsConditionBuilder
            bobj.BaseQuery = strQuery
            bobj.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, Today.Year & "/" & Today.Month & "/01", Today, True)
            strQuery = bobj.GetQuery()
            strQuery += " GROUP BY usrChild.usrcName"
            clsDataStore.Access.FillStatement(strQuery, dsSource)
            ' With no rows, the chart is unbound and shown with EmptyChartText instead of an empty
            ' data set.
            If dsSource.Rows.Count > 0 Then
                ucSOE.DataSource = dsSource
            Else
                ucSOE.DataSource = Nothing
                ucSOE.EmptyChartText = "Data not available"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
    End Sub

#End Region

#Region " MasterForm Event "


    Private Sub frmTeamDashboard_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Clearing the shared variable on close leaves no reference in it to the closed form.
            objfrmTeamDashboard = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub frmTeamDashboard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The cursor reset comes after the Try block, and the Catch handles any error, so the
        ' arrow cursor comes back even when loading fails.
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill()
            ' The heading is the full month name plus the year: month 3 gives "March" followed by
            ' the year.
            lblDisplay.Text = MonthName(Today.Month, False) + " " + Today.Year.ToString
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
    ''' Styles the message the chart shows when it rejects its data: a fixed, bold, centred grey
    ''' label instead of a best-fit size.
    ''' </summary>
    Private Sub ucSOE_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucSOE.InvalidDataReceived
        Try
            e.Text = "Data Not Available."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Bolds the last row, which is the Total row added by wp_Fill, in each of the four totalled
    ''' grids. If a grid had no rows, RowCount - 1 would be -1, and the row lookup's exception would
    ''' be shown by the Catch.
    ''' </summary>
    Private Sub frmTeamDashboard_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        Try
            Dim c As New DataGridViewCellStyle
            c.Font = New Font(grdPFFollowup.Font, FontStyle.Bold)
            Dim LastRow As Long = grdPFFollowup.RowCount - 1
            ' A separate style object is given to each grid, so changing one grid's Total style
            ' leaves the others alone.
            grdPFFollowup.Rows(LastRow).DefaultCellStyle = c

            Dim a As New DataGridViewCellStyle
            a.Font = New Font(grdEmpWiseOpenEnq.Font, FontStyle.Bold)
            LastRow = grdEmpWiseOpenEnq.RowCount - 1
            grdEmpWiseOpenEnq.Rows(LastRow).DefaultCellStyle = a

            Dim b As New DataGridViewCellStyle
            b.Font = New Font(grdRecentEnquiry.Font, FontStyle.Bold)
            LastRow = grdRecentEnquiry.RowCount - 1
            grdRecentEnquiry.Rows(LastRow).DefaultCellStyle = b

            Dim d As New DataGridViewCellStyle
            d.Font = New Font(grdRBEnquiry.Font, FontStyle.Bold)
            LastRow = grdRBEnquiry.RowCount - 1
            grdRBEnquiry.Rows(LastRow).DefaultCellStyle = d

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Applies the shared gc_BackColor to both the form and its toolstrip.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            tsDashboard.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the form icon from resources, then bolds only grdPFFollowup's last row, the same way
    ''' the LostFocus handler does.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            Dim b As New DataGridViewCellStyle
            b.Font = New Font(grdPFFollowup.Font, FontStyle.Bold)
            Dim LastRow As Long = grdPFFollowup.RowCount - 1
            grdPFFollowup.Rows(LastRow).DefaultCellStyle = b
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region
End Class
