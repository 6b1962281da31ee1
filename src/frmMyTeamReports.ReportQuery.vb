' Builds and runs the report query for the node selected in tvReports and binds the rows to
' ultragrdReports. wp_Query reads the node's Tag and picks a ReportType case. Each case writes a
' SELECT tied to the employee id in gl_EmpID and hands it to a ClsConditionBuilder with date-range
' conditions from dtpFromDate and dtpToDate. It appends an ORDER BY where the case has one and
' runs the text through clsDataStore.Access.FillStatement. Team reports join two such queries with
' UNION ALL: one for members of teams whose Team.empID is gl_EmpID, one for gl_EmpID's own rows.
Partial Public Class frmMyTeamReports
    Inherits System.Windows.Forms.Form
#Region "Procedures"

    ''' <summary>
    ''' Single entry point for every report on the form. Each case goes through the same steps: set
    ''' heading, build SQL text, attach date conditions, get the final text, run it, bind it. A case
    ''' differs from the others only in its SQL, in the column the date pickers filter on, and in
    ''' whether it calls wp_SetControlEdition afterwards. When adding a report, copy a whole case
    ''' rather than sharing variables between cases, because qry, qry1, qry2 and cmd are reassigned
    ''' in every branch.
    ''' </summary>
    Private Sub wp_Query()
        Try
            ' Unbinding first means that a failed query leaves an empty grid rather than the
            ' previous report's rows. FillStatement is evaluated before the DataSource assignment
            ' in each case, so an exception there skips that assignment and this Nothing stays in
            ' place when the Catch block shows the message.
            ultragrdReports.DataSource = Nothing
            Dim cmd As ClsConditionBuilder
            Dim qry, qry1, qry2 As String
            ' Tag is read into a String, so the Select Case below compares that text against the
            ' ReportType members. If nothing is selected, SelectedNode is Nothing and this line
            ' throws. The Catch at the end reports that error after the grid has already been
            ' cleared by the line above.
            Dim tag As String = tvReports.SelectedNode.Tag

            ' The heading is set from the node text before the case is chosen, so it is already
            ' set for cases that only clear the grid. Many cases overwrite it with a fixed
            ' caption. Booked_List and MyPerformance_BookedList do not, so they keep the tree
            ' node's text.
            lblHeading.Text = tvReports.SelectedNode.Text

            ' Cases are matched on the node's tag only. A tag that matches none of them, including
            ' an empty or missing one, reaches Case Else, which leaves the grid empty.
            Select Case tag
                ' Enquire_All and Enquiry_Status run no query; they only repeat the clearing
                ' already done at the top, so selecting them shows an empty grid under the node's
                ' heading.
                Case ReportType.Enquire_All
                    ultragrdReports.DataSource = Nothing
                Case ReportType.Enquiry_Status
                    ultragrdReports.DataSource = Nothing
                Case ReportType.Enquiry_List
                    ' A fresh builder is created per case, so no condition added for a previously
                    ' shown report can leak into this one.
                    cmd = New ClsConditionBuilder
                    lblHeading.Text = "Enquiry List"


                    ' Five LEFT JOINs to usrChild under different aliases resolve the lookup ids
                    ' for customer type, region, source, priority and enquiry type into names. A
                    ' missing or unmatched id gives a null name instead of dropping the enquiry.
                    ' FormatTimeField returns an SQL expression that is spliced into the SELECT
                    ' list and aliased like a plain column. The WHERE keeps only enquiries whose
                    ' empID equals gl_EmpID; the value is concatenated straight into the text.
                    qry = "SELECT Enquiry.enqID AS [Enquiry No], Enquiry.enqDate AS [Enquiry Date]," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", "" & TimeFormat.HHMM & "", ":") & " AS [Enquiry Time], Enquiry.enqName AS [Customer Name], " & _
                        " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address], Enquiry.enqTelephone AS [Telephone], Enquiry.enqMoblie AS [Mobile],Enquiry.enqEmail AS [Email ID], " & _
                        " Enquiry.enqWebsite AS [Web Site], CustomerType.usrcName As [Customer Type], Region.usrcName As [Region], Source.usrcName As [Source], " & _
                        " priority.usrcName AS [Priority], Enquiry.enqRefferredBy AS [Reffered By], Enquiry.enqAttendedBy AS [Attended By], Enquiry.enqAmount AS [Enquiry Amount], " & _
                        " Enquiry.enqNextFupDate AS [Next Followup Date]," & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", "" & TimeFormat.HHMM & "", ":") & " AS [Next Followup Time], Enquiry.enqNextFupRemarks AS [Next Followup Remarks], " & _
                        " Enquiry.enqRemindOn AS [Remind On], Enquiry.enqRemarks AS [Enquiry Remarks], enquiryType.usrcName AS [Enquiry Type], Enquiry.enqClosureDate AS [Tentative Closure Date]" & _
                        " FROM ((((Enquiry LEFT JOIN usrChild AS CustomerType ON " & _
                        " Enquiry.enqCustType_usrcID = CustomerType.usrcID) LEFT JOIN usrChild AS Region ON " & _
                        " Enquiry.enqRegion_usrcID = Region.usrcID) LEFT JOIN usrChild AS Source ON " & _
                        " Enquiry.enqSource_usrcID = Source.usrcID) LEFT JOIN usrChild AS priority ON " & _
                        " Enquiry.enqPriority_usrcID = priority.usrcID) LEFT JOIN usrChild AS enquiryType ON " & _
                        " Enquiry.enqType_usrcID = enquiryType.usrcID WHERE Enquiry.empID= " & gl_EmpID & ""

                    ' The base text already ends in a WHERE clause. The date conditions added
                    ' below are combined with it by the builder, and GetQuery returns the result.
                    cmd.BaseQuery = qry

                    ' Dates
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        ' The three If blocks are mutually exclusive and together cover every
                        ' checked-state combination. With only the from-date checked, one Add
                        ' gives a lower bound. With both checked, two Adds give a closed range.
                        ' With only the to-date checked, one Add gives an upper bound. With
                        ' neither checked, no Add runs and the employee filter is the only
                        ' restriction. The same pattern repeats in every filtered case below, each
                        ' time with that report's own date column.
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    ' Both pickers checked: the lower and upper bounds are added on the same
                    ' column, so rows from the from-date through the to-date inclusive are kept.
                    ' No check here that the from-date is not after the to-date; in that case both
                    ' conditions together exclude every row.
                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    ' Only the to-date checked: a single upper bound, so every enquiry on or
                    ' before that date for this employee is returned.
                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    ' GetQuery supplies the text actually sent to the database, built from
                    ' BaseQuery and the Add calls above. Anything appended afterwards, such as the
                    ' ORDER BY, lands after the generated conditions, which is the only place SQL
                    ' allows it.
                    qry = cmd.GetQuery
                    ' Newest enquiry numbers come first. The sort is added after GetQuery, so the
                    ' builder never sees it.
                    qry &= " Order by EnqID desc"
                    ' FillStatement receives the complete SQL string and its result becomes the
                    ' grid's data source directly, so the grid's columns follow the SELECT aliases
                    ' in order.
                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)
                    ' Columns(20) is a position, counted from zero along the SELECT list above,
                    ' not a column name. Adding, removing or reordering any of the first twenty-one
                    ' selected columns changes which column gets this date-and-time format. A
                    ' result with fewer than twenty-one columns throws here, and the Catch below
                    ' reports it after the grid has already been filled.
                    ultragrdReports.DisplayLayout.Bands(0).Columns(20).Format = "dd/MM/yyyy hh:mm:ss tt"
                    ' Called only after the grid has been bound, with this case's ReportType, so
                    ' it runs against the freshly loaded report.
                    wp_SetControlEdition(ReportType.Enquiry_List)

                Case ReportType.Followup_list
                    ' The follow-up list filters and sorts on Followup rows rather than Enquiry
                    ' rows, so one enquiry can appear once per follow-up it has.
                    cmd = New ClsConditionBuilder
                    lblHeading.Text = "Followup List"

                    ' Enquiry and Region come in through LEFT JOINs, but the WHERE restricts
                    ' Followup.enqID to enquiries whose Empid is gl_EmpID. As a result, a
                    ' follow-up whose enquiry is missing is excluded. The time columns use
                    ' ClsFieldParser.TimeFormat.hhmm here, whereas the enquiry list passes
                    ' TimeFormat.HHMM converted to text; both go to the same FormatTimeField.
                    qry = "SELECT Followup.enqID AS [Enquiry No] , Enquiry.enqName AS [Customer Name],enqAddress AS [Address],enqTelephone AS [Telephone],enqMoblie AS [Mobile], " & _
                     " Region.usrcName AS Region,Followup.fupDate AS [FollowUp Date]," & ClsFieldParser.FormatTimeField("Followup.fupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [FollowUp Time], " & _
                     " usrChild.usrcName AS [FollowUp Type], " & _
                     " Followup.fupRemarks AS [FollowUp Remarks]," & _
                     " Followup.fupNextDate AS [Next FollowUp Date], " & ClsFieldParser.FormatTimeField("Followup.fupNextTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Next FollowUp Time], " & _
                     " Followup.fupNextRemarks AS [Next FollowUp Remarks]" & _
                    " FROM ((Followup LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID) " & _
                    " LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID WHERE " & _
                    " Followup.enqID In (SELECT enqid FROM Enquiry WHERE Empid =" & gl_EmpID & ")"
                    cmd.BaseQuery = qry

                    ' Dates
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        ' The date range applies to fupDate, the date a follow-up was made, not to
                        ' the enquiry date or the next follow-up date.
                        cmd.Add("fupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("fupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("fupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("fupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery
                    qry &= " ORDER BY Followup.enqID desc"
                    ' Sorted by enquiry number descending. Follow-ups of the same enquiry share a
                    ' number, so the order among them is whatever the database returns.
                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)
                    wp_SetControlEdition(ReportType.Followup_list)

                Case ReportType.Status_List
                    cmd = New ClsConditionBuilder
                    lblHeading.Text = "Status List"

                    ' Only enquiries whose enqStatus_syscID is not 0 are listed; the
                    ' pending-follow-up cases further down take exactly the rows with 0. sysChild
                    ' supplies the status name and usrChild the reason. Employee is joined only so
                    ' the WHERE can test Employee.empID; a LEFT JOIN filtered this way still drops
                    ' enquiries with no matching Employee row.
                    qry = " SELECT Enquiry.enqID AS [Enquiry No], Enquiry.enqDate AS [Enquiry Date], " & _
                    ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Enquiry Time], " & _
                    " Enquiry.enqName AS [Customer Name], sysChild.syscName AS Status, " & _
                    " usrChild.usrcName AS Reason, Enquiry.enqStatusDate AS [Status Date],enqRefferredby AS [Referred By], " & _
                    " Enquiry.enqStatusRemarks AS [Status Remark], Enquiry.enqAmount AS [Enquiry Amount],Enquiry.enqBookedAmount AS [Booked Amount], " & _
                    " Enquiry.enqIncentive AS Incentive, Region.usrcName AS Region, " & _
                    " Enquiry.enqPaymentDate AS [Payment Date], [Payment Mode].usrcName AS [Payment Mode], Enquiry.enqBankName AS [Bank Name], Enquiry.enqChequeNo AS [Cheque No], Enquiry.enqAmountPaid AS [Amount Paid], " & _
                    " Enquiry.enqPaymentRemark AS [Payment Remarks] FROM ((((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
                    " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) " & _
                    " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                    " LEFT JOIN usrChild AS [Payment Mode] ON Enquiry.enqPaymentType_usrcID = [Payment Mode].usrcID WHERE" & _
                    " (((Enquiry.enqStatus_syscID)<>0) AND ((Employee.empID)=" & gl_EmpID & "))"
                    cmd.BaseQuery = qry

                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        ' This report ranges over enqStatusDate, so it selects enquiries by when
                        ' their status was set, not by when they were entered.
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery
                    ' No space is put before ORDER BY here, so the text returned by GetQuery is
                    ' joined directly to it. Any change to the base query's ending or the
                    ' builder's output must keep a separator between them.
                    qry &= "ORDER BY Enquiry.enqID desc"
                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)
                    wp_SetControlEdition(ReportType.Status_List)

                Case ReportType.Booked_List
                    cmd = New ClsConditionBuilder
                    ' Rows come from OrderProduct, one per ordered product, so an enquiry with
                    ' three products shows three rows. Enquiry is LEFT JOINed, but the WHERE on
                    ' Enquiry.empID rejects nulls, so order lines without a matching enquiry never
                    ' appear. No heading is set in this case, so the tree node's text stays.
                    qry = "SELECT Enquiry.enqID AS [Enquiry No],Enquiry.enqName AS [Customer], Product.prodName AS [Product Name], " & _
                    " OrderProduct.opRate AS Rate, OrderProduct.opQuantity AS Qty, " & _
                    " OrderProduct.opAmount AS Amount, Enquiry.enqStatusDate AS [Booked Date], " & _
                    " Region.usrcName AS Region,Source.usrcName AS [Source],enqRefferredby AS [Referred By] FROM (((OrderProduct LEFT JOIN Product ON OrderProduct.prodID = Product.prodID) " & _
                    " LEFT JOIN Enquiry ON OrderProduct.enqID = Enquiry.enqID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID)" & _
                    " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID  WHERE" & _
                    "(((Enquiry.empID) =" & gl_EmpID & " ))"

                    cmd.BaseQuery = qry

                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        ' The booked date shown is Enquiry.enqStatusDate, and the range filters on
                        ' that same column. Every product line of one enquiry therefore shares the
                        ' same date and is kept or dropped together.
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery
                    qry &= "ORDER BY Enquiry.enqID desc"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)
                    wp_SetControlEdition(ReportType.Booked_List)

                Case ReportType.Attachments
                    ' The INNER JOIN means only enquiries that have at least one EnquiryAttachment
                    ' row appear, one row per attachment. The file type comes from a LEFT JOIN, so
                    ' an attachment with an unknown type still shows with an empty type.
                    cmd = New ClsConditionBuilder
                    lblHeading.Text = "Followup Attachment"

                    qry = "SELECT EnquiryAttachment.enqID AS [Enquiry No],enqName AS [Customer], EnquiryAttachment.eaFileName AS [File Name], usrChild.usrcName AS [File Type], " & _
                    " EnquiryAttachment.eaDate AS [Attachment Date], EnquiryAttachment.eaRemarks AS Remarks" & _
                    " FROM (Enquiry INNER JOIN EnquiryAttachment ON " & _
                    " Enquiry.enqID = EnquiryAttachment.enqID) " & _
                    " LEFT JOIN usrChild ON EnquiryAttachment.eaType_usrcID = usrChild.usrcID" & _
                    " WHERE Enquiry.empID=" & gl_EmpID & ""

                    cmd.BaseQuery = qry

                    ' Dates
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        ' Filtering is on eaDate, the attachment's own date, so an old enquiry
                        ' shows up when one of its attachments falls in the range.
                        cmd.Add("eaDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("eaDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("eaDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("eaDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery
                    qry &= " order by EnquiryAttachment.enqID desc"

                    ' Unlike the enquiry, follow-up and status lists, this case ends without
                    ' calling wp_SetControlEdition.
                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)

                Case ReportType.Link
                    cmd = New ClsConditionBuilder
                    lblHeading.Text = "Followup Link"
                    ' Mirrors the attachment case but reads EnquiryLink, showing both the stored
                    ' path and the file name. The INNER JOIN again limits it to enquiries that own
                    ' at least one link.
                    qry = "SELECT EnquiryLink.enqID AS [Enquiry No],enqName AS [Customer], EnquiryLink.elFilePath AS [File Path], EnquiryLink.elFileName AS [File Name], " & _
                      " usrChild.usrcName AS [File Type],EnquiryLink.elDate AS [Date], EnquiryLink.elRemarks AS [Remarks] FROM (EnquiryLink INNER JOIN Enquiry ON" & _
                       " EnquiryLink.enqID = Enquiry.enqID)" & _
                      " LEFT JOIN usrChild ON EnquiryLink.elType_usrcID = usrChild.usrcID" & _
                      " WHERE Enquiry.empID=" & gl_EmpID & ""

                    cmd.BaseQuery = qry

                    ' Dates
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        ' The range uses elDate, the link's date.
                        cmd.Add("elDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("elDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("elDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("elDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery
                    qry &= " order by EnquiryLink.enqID desc"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)

                Case ReportType.Product

                    lblHeading.Text = "Enquiry Product Wise"

                    cmd = New ClsConditionBuilder
                    ' EnquiryProduct is the preserved side of the RIGHT JOIN, but the WHERE on
                    ' Enquiry.empID discards product rows whose enquiry is missing, so the effect
                    ' is one row per product line of this employee's enquiries. Sorting uses
                    ' Enquiry.enqID, so lines of one enquiry stay adjacent.
                    qry = "SELECT Enquiry.enqID AS [Enquiry No], Enquiry.enqDate AS [Enquiry Date], " & _
                    " Enquiry.enqName AS [Customer Name], Product.prodName AS [Product Name], " & _
                    " EnquiryProduct.epRate AS Rate, EnquiryProduct.epQuantity AS Qty, " & _
                    " EnquiryProduct.epAmount AS Amount, Region.usrcName AS Region,Source.usrcName AS [Source] FROM (((Enquiry RIGHT JOIN EnquiryProduct ON Enquiry.enqID = EnquiryProduct.enqID) " & _
                    " LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID)" & _
                    " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID WHERE" & _
                    "(((Enquiry.empID) =" & gl_EmpID & "))"

                    cmd.BaseQuery = qry

                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        ' Product lines are filtered by the parent enquiry's enqDate, so all lines
                        ' of an enquiry are kept or dropped together.
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery
                    qry &= " ORDER BY Enquiry.enqID desc"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)
                    wp_SetControlEdition(ReportType.Product)

                Case ReportType.Source
                    ' Source runs no query and only clears the grid.
                    ultragrdReports.DataSource = Nothing

                Case ReportType.MyPerformance_EnquiryList
                    cmd = New ClsConditionBuilder
                    lblHeading.Text = "Enquiry List"
                    ' The team half. The IN subquery collects the TeamEmployee.empID values of
                    ' every team whose Team.empID is gl_EmpID. The outer joins to TeamEmployee and
                    ' Team add the team name and also repeat an enquiry once per team its employee
                    ' belongs to. For example, an employee in two teams gives two rows per
                    ' enquiry, with different Team values.
                    qry = "SELECT en.enqID as [Enquiry No], E.empName as [Employee],tName AS [Team], en.enqDate as [Enquiry Date], en.enqName as [Customer Name], en.enqAddress as [Address], en.enqTelephone as [Telephone],en.enqMoblie AS [Mobile],en.enqEmail AS [Email ID], " & _
                        " EN.enqWebsite AS [Web Site], CustomerType.usrcName As [Customer Type], Region.usrcName As [Region], Source.usrcName As [Source], " & _
                        " priority.usrcName AS [Priority], EN.enqRefferredBy AS [Reffered By], EN.enqAttendedBy AS [Attended By], en.enqAmount AS [Enquiry Amount], " & _
                        " EN.enqNextFupDate AS [Next Followup Date]," & ClsFieldParser.FormatTimeField("EN.enqNextFupTime", "" & TimeFormat.HHMM & "", ":") & " AS [Next Followup Time], EN.enqNextFupRemarks AS [Next Followup Remarks], " & _
                        " EN.enqRemindOn AS [Remind On], EN.enqRemarks AS [Enquiry Remarks], enquiryType.usrcName AS [Enquiry Type], EN.enqClosureDate AS [Tentative Closure Date]" & _
                         " FROM (((((((ENQUIRY EN LEFT OUTER JOIN " & _
                         " EMPLOYEE E ON E.EMPID=EN.EMPID)" & _
                         " LEFT JOIN TeamEmployee ON TeamEmployee.empID = E.empID)" & _
                         " LEFT JOIN Team ON Team.tID = TeamEmployee.tID)" & _
                        " LEFT JOIN usrChild AS CustomerType ON" & _
                        " EN.enqCustType_usrcID = CustomerType.usrcID) LEFT JOIN usrChild AS Region ON " & _
                        " EN.enqRegion_usrcID = Region.usrcID) LEFT JOIN usrChild AS Source ON " & _
                        " EN.enqSource_usrcID = Source.usrcID) LEFT JOIN usrChild AS priority ON " & _
                        " EN.enqPriority_usrcID = priority.usrcID) LEFT JOIN usrChild AS enquiryType ON " & _
                        " EN.enqType_usrcID = enquiryType.usrcID" & _
                        " WHERE EN.EMPID IN" & _
                        "(SELECT TE.empID FROM team AS T" & _
                        " LEFT JOIN TEAMEMPLOYEE AS TE ON T.tID = TE.tID" & _
                        " WHERE (((T.empID)=" & gl_EmpID & "))) "
                    ' The same cmd object takes this base first; it is given a second base for the
                    ' own-rows half further down.
                    cmd.BaseQuery = qry
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    ' qry now holds the finished team half, including its date conditions; it is
                    ' kept separately while cmd is reused.
                    qry = cmd.GetQuery

                    ' qry1 starts with UNION ALL, so the builder's conditions attach to this
                    ' second SELECT only and the first half is untouched. UNION ALL pairs columns
                    ' by position and takes names from the first SELECT, so both lists must keep
                    ' the same columns in the same order. UNION ALL also keeps duplicates: if
                    ' gl_EmpID is itself listed in one of its own teams, its enquiries appear in
                    ' both halves.
                    qry1 = " UNION ALL  SELECT en.enqID as [Enquiry No], E.empName as [Employee],tName AS [Team], en.enqDate as [Enquiry Date], en.enqName as [Customer Name], en.enqAddress as [Address], en.enqTelephone as [Telephone],en.enqMoblie AS [Mobile],en.enqEmail AS [Email ID], " & _
                        " EN.enqWebsite AS [Web Site], CustomerType.usrcName As [Customer Type], Region.usrcName As [Region], Source.usrcName As [Source], " & _
                        " priority.usrcName AS [Priority], EN.enqRefferredBy AS [Reffered By], EN.enqAttendedBy AS [Attended By], en.enqAmount AS [Enquiry Amount], " & _
                        " EN.enqNextFupDate AS [Next Followup Date]," & ClsFieldParser.FormatTimeField("EN.enqNextFupTime", "" & TimeFormat.HHMM & "", ":") & " AS [Next Followup Time], EN.enqNextFupRemarks AS [Next Followup Remarks], " & _
                        " EN.enqRemindOn AS [Remind On], EN.enqRemarks AS [Enquiry Remarks], enquiryType.usrcName AS [Enquiry Type], EN.enqClosureDate AS [Tentative Closure Date]" & _
                         " FROM (((((((ENQUIRY EN LEFT OUTER JOIN " & _
                         " EMPLOYEE E ON E.EMPID=EN.EMPID)" & _
                         " LEFT JOIN TeamEmployee ON TeamEmployee.empID = E.empID)" & _
                         " LEFT JOIN Team ON Team.tID = TeamEmployee.tID)" & _
                        " LEFT JOIN usrChild AS CustomerType ON" & _
                        " EN.enqCustType_usrcID = CustomerType.usrcID) LEFT JOIN usrChild AS Region ON " & _
                        " EN.enqRegion_usrcID = Region.usrcID) LEFT JOIN usrChild AS Source ON " & _
                        " EN.enqSource_usrcID = Source.usrcID) LEFT JOIN usrChild AS priority ON " & _
                        " EN.enqPriority_usrcID = priority.usrcID) LEFT JOIN usrChild AS enquiryType ON " & _
                        " EN.enqType_usrcID = enquiryType.usrcID" & _
                        " WHERE EN.EMPID = " & gl_EmpID & ""
                    ' The builder is reused rather than recreated. The second GetQuery therefore
                    ' depends on how ClsConditionBuilder treats conditions added before BaseQuery
                    ' was replaced, and the same date Adds are repeated below for this half.
                    cmd.BaseQuery = qry1

                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry2 = cmd.GetQuery
                    ' The two halves are joined without an ORDER BY, so row order across the union
                    ' is whatever the database returns.
                    qry &= qry2

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)
                    wp_SetControlEdition(ReportType.MyPerformance_EnquiryList)
                Case ReportType.MyPerformance_Followuplist
                    cmd = New ClsConditionBuilder
                    lblHeading.Text = "Followup List"
                    qry = String.Empty
                    ' A follow-up is included when its enquiry's empID is a member of a team
                    ' headed by gl_EmpID. The Followup By column comes from Followup.empID
                    ' instead, so it can name someone other than the enquiry's owner. qry was just
                    ' set to empty and is overwritten here at once.
                    qry = "SELECT Followup.enqID AS [Enquiry No], Enquiry.enqName AS Customer,enqAddress AS [Address],enqTelephone AS [Telephone],enqMoblie AS [Mobile], Region.usrcName AS Region, Followup.fupDate AS [FollowUp Date], " & ClsFieldParser.FormatTimeField("Followup.fupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [FollowUp Time], " & _
                        " usrChild.usrcName AS [FollowUp Type], Followup.fupRemarks AS [FollowUp Remarks], " & _
                        " Followup.fupNextDate AS [Next FollowUp Date], " & ClsFieldParser.FormatTimeField("Followup.fupNextTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Next FollowUp Time], " & _
                        " Followup.fupNextRemarks AS [Next FollowUp Remarks], " & _
                        " Employee.empName AS [Followup By]" & _
                        " FROM (((Followup LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID) " & _
                        " LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID) " & _
                        " LEFT JOIN Employee ON Followup.empID = Employee.empID) " & _
                        " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID WHERE" & _
                    " (((Enquiry.empID) In (SELECT TE.empID FROM team AS T" & _
                    " LEFT JOIN TEAMEMPLOYEE AS TE ON T.tID = TE.tID" & _
                    " WHERE T.empID=" & gl_EmpID & "))) "

                    cmd.BaseQuery = qry
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        ' As in the own follow-up list, the range is on fupDate and is added
                        ' identically to both halves of the union.
                        cmd.Add("fupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("fupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("fupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("fupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery


                    ' Own-rows half: the same columns in the same order as the team half above,
                    ' filtered by Enquiry.empID equal to gl_EmpID. A change to either SELECT list
                    ' must be made to both or the UNION ALL fails.
                    qry1 = " UNION ALL SELECT Followup.enqID AS [Enquiry No], Enquiry.enqName AS Customer,enqAddress AS [Address],enqTelephone AS [Telephone],enqMoblie AS [Mobile], Region.usrcName AS Region, Followup.fupDate AS [FollowUp Date], " & ClsFieldParser.FormatTimeField("Followup.fupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [FollowUp Time], " & _
                        " usrChild.usrcName AS [FollowUp Type], Followup.fupRemarks AS [FollowUp Remarks], " & _
                        " Followup.fupNextDate AS [Next FollowUp Date], " & ClsFieldParser.FormatTimeField("Followup.fupNextTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Next FollowUp Time], " & _
                        " Followup.fupNextRemarks AS [Next FollowUp Remarks], " & _
                        " Employee.empName AS [Followup By]" & _
                        " FROM (((Followup LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID) " & _
                        " LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID) " & _
                        " LEFT JOIN Employee ON Followup.empID = Employee.empID) " & _
                        " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID WHERE" & _
                    " Enquiry.empID = " & gl_EmpID & ""
                    cmd.BaseQuery = qry1
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        cmd.Add("fupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("fupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("fupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("fupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry2 = cmd.GetQuery
                    qry &= qry2

                    ' The combined follow-up list is bound without an ORDER BY and without a
                    ' wp_SetControlEdition call.
                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)

                Case ReportType.MyPerformance_StatusList
                    cmd = New ClsConditionBuilder
                    lblHeading.Text = "Status List"
                    ' Team half of the status list. Status must not be 0, and the enquiry's
                    ' employee must belong to a team headed by gl_EmpID. The column order differs
                    ' from the single-employee Status_List, with Employee Name fourth and payment
                    ' columns in another sequence, so the two reports cannot share column
                    ' positions.
                    qry = "SELECT Enquiry.enqID AS [Enquiry No], Enquiry.enqDate AS [Date], " & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time], Employee.empName AS [Employee Name]," & _
                        "Enquiry.enqName AS [Customer Name], " & _
                        " sysChild.syscName AS Status,usrChild.usrcName AS Reason, Enquiry.enqStatusDate AS [Status Date], " & _
                        " Enquiry.enqStatusRemarks AS [Status Remark],Enquiry.enqPaymentDate AS [Payment Date], " & _
                        " Enquiry.enqAmount AS [Enquiry Amount],Enquiry.enqBookedAmount AS [Booked Amount],Enquiry.enqAmountPaid AS [Amount Paid], " & _
                        " Enquiry.enqIncentive AS Incentive,[Payment Mode].usrcName AS [Payment Mode], " & _
                        " Enquiry.enqBankName AS [Bank Name],Enquiry.enqChequeNo AS [Cheque No], Enquiry.enqPaymentRemark AS [Payment Remarks],Region.usrcName AS Region,enqRefferredby AS [Referred By]" & _
                        " FROM ((((Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                        " LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
                        " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) " & _
                        " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                        " LEFT JOIN usrChild AS [Payment Mode] ON Enquiry.enqPaymentType_usrcID = [Payment Mode].usrcID WHERE" & _
                        " (((Enquiry.enqStatus_syscID)<>0) AND ((Enquiry.empID) In" & _
                        " (SELECT TE.empID FROM team AS T" & _
                        " LEFT JOIN TEAMEMPLOYEE AS TE ON T.tID = TE.tID" & _
                        " WHERE T.empID=" & gl_EmpID & "))) "

                    cmd.BaseQuery = qry
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        ' Both halves filter on enqStatusDate, so a date range selects by when the
                        ' status was set.
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery

                    ' Own-rows half of the status union; its SELECT list repeats the team half
                    ' column for column, and both lists must change together.
                    qry1 = " UNION ALL  SELECT Enquiry.enqID AS [Enquiry No], Enquiry.enqDate AS [Date], " & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time], Employee.empName AS [Employee Name]," & _
                    "Enquiry.enqName AS [Customer Name], " & _
                    " sysChild.syscName AS Status,usrChild.usrcName AS Reason, Enquiry.enqStatusDate AS [Status Date], " & _
                    " Enquiry.enqStatusRemarks AS [Status Remark],Enquiry.enqPaymentDate AS [Payment Date], " & _
                    " Enquiry.enqAmount AS [Enquiry Amount],Enquiry.enqBookedAmount AS [Booked Amount],Enquiry.enqAmountPaid AS [Amount Paid], " & _
                    " Enquiry.enqIncentive AS Incentive,[Payment Mode].usrcName AS [Payment Mode], " & _
                    " Enquiry.enqBankName AS [Bank Name],Enquiry.enqChequeNo AS [Cheque No], Enquiry.enqPaymentRemark AS [Payment Remarks],Region.usrcName AS Region,enqRefferredby AS [Referred By]" & _
                    " FROM ((((Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                    " LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
                    " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                    " LEFT JOIN usrChild AS [Payment Mode] ON Enquiry.enqPaymentType_usrcID = [Payment Mode].usrcID WHERE" & _
                    " Enquiry.enqStatus_syscID <> 0 AND Enquiry.empID = " & gl_EmpID & ""
                    cmd.BaseQuery = qry1
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry2 = cmd.GetQuery
                    qry &= qry2

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)
                    wp_SetControlEdition(ReportType.MyPerformance_StatusList)
                Case ReportType.MyPerformance_BookedList
                    cmd = New ClsConditionBuilder
                    ' Team half of the booked list. Enquiry, Employee, Region and Source are
                    ' joined inside one parenthesised group that is then LEFT JOINed to
                    ' OrderProduct, giving one row per ordered product. Only enquiries whose
                    ' enqStatus_syscID equals 1 and whose employee is in a team headed by gl_EmpID
                    ' are kept. No heading is set, so the node text stays.
                    qry = "SELECT OrderProduct.enqID AS [Enquiry No],Enquiry.enqName AS [Customer], Product.prodName AS [Product Name], OrderProduct.opRate AS Rate, OrderProduct.opQuantity AS Qty, " & _
                    " OrderProduct.opAmount AS Amount, Employee.empName AS [Team Employee], " & _
                    " Enquiry.enqStatusDate AS [Order Date], Region.usrcName AS Region,Source.usrcName As [Source],enqRefferredby AS [Referred By] FROM (OrderProduct LEFT JOIN (((Enquiry LEFT JOIN Employee ON Enquiry.empID = " & _
                    " Employee.empID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID)" & _
                    " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) ON OrderProduct.enqID = Enquiry.enqID) " & _
                    " LEFT JOIN Product ON OrderProduct.prodID = Product.prodID WHERE" & _
                    " (((Enquiry.enqStatus_syscID)=1) AND ((Enquiry.empID) In" & _
                    " (SELECT TE.empID FROM team AS T" & _
                    " LEFT JOIN TEAMEMPLOYEE AS TE ON T.tID = TE.tID" & _
                    " WHERE T.empID=" & gl_EmpID & ")))"
                    cmd.BaseQuery = qry
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        ' The range is on enqStatusDate, shown as Order Date, so every product
                        ' line of an enquiry shares one date.
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery

                    ' Own-rows half with enqStatus_syscID equal to 1 and Enquiry.empID equal to
                    ' gl_EmpID; its columns must match the team half position by position.
                    qry1 = " UNION ALL  SELECT OrderProduct.enqID AS [Enquiry No],Enquiry.enqName AS [Customer], Product.prodName AS [Product Name], OrderProduct.opRate AS Rate, OrderProduct.opQuantity AS Qty, " & _
                    " OrderProduct.opAmount AS Amount, Employee.empName AS [Team Employee], " & _
                    " Enquiry.enqStatusDate AS [Order Date], Region.usrcName AS Region,Source.usrcName As [Source],enqRefferredby AS [Referred By] FROM (OrderProduct LEFT JOIN (((Enquiry LEFT JOIN Employee ON Enquiry.empID = " & _
                    " Employee.empID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID)" & _
                    " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) ON OrderProduct.enqID = Enquiry.enqID) " & _
                    " LEFT JOIN Product ON OrderProduct.prodID = Product.prodID WHERE" & _
                    " Enquiry.enqStatus_syscID = 1 AND Enquiry.empID = " & gl_EmpID & ""

                    cmd.BaseQuery = qry1
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry2 = cmd.GetQuery
                    qry &= qry2
                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)

                    ' Called after binding; the union has no ORDER BY, so the grid shows rows in
                    ' database order.
                    wp_SetControlEdition(ReportType.MyPerformance_BookedList)
                Case ReportType.MyPerfomance_Attachments
                    cmd = New ClsConditionBuilder
                    lblHeading.Text = "Followup Attachment"
                    ' Team members' attachments only. There is no UNION with gl_EmpID's own rows
                    ' here, so the employee's own attachments appear only if it is listed in a
                    ' team it heads. Employee and EnquiryAttachment are both INNER JOINed, so an
                    ' enquiry without a matching Employee row or without attachments is absent.
                    qry = "SELECT  EnquiryAttachment.enqID AS [Enquiry No],enqName AS [Customer], Employee.empName AS [Team Member], usrChild.usrcName AS [File Type], " & _
                    " EnquiryAttachment.eaFileName AS [File Name], EnquiryAttachment.eaDate AS [Date], " & _
                    " EnquiryAttachment.eaRemarks AS [Remarks] FROM ((Enquiry INNER JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                    " INNER JOIN EnquiryAttachment ON Enquiry.enqID = EnquiryAttachment.enqID) " & _
                    " LEFT JOIN usrChild ON EnquiryAttachment.eaType_usrcID = usrChild.usrcID WHERE" & _
                    " (((Enquiry.empID) In (SELECT TE.empID FROM team AS T " & _
                    " LEFT JOIN TEAMEMPLOYEE AS TE ON T.tID = TE.tID" & _
                    " WHERE T.empID=" & gl_EmpID & ")))"
                    cmd.BaseQuery = qry

                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        ' The range is on eaDate, as in the single-employee attachment report.
                        cmd.Add("eaDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("eaDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("eaDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("eaDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery
                    qry &= " ORDER BY EnquiryAttachment.enqID desc "
                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)
                Case ReportType.MyPerformance_Link
                    cmd = New ClsConditionBuilder
                    lblHeading.Text = "Followup Link"
                    ' Team members' links, built like the team attachment case: INNER JOINs on
                    ' Employee and EnquiryLink, membership through the team subquery, no union
                    ' with own rows.
                    qry = "SELECT EnquiryLink.enqID AS [Enquiry No],enqName AS [Customer], Employee.empName AS [Team Member], " & _
                    " EnquiryLink.elFileName AS [File Name], " & _
                    " EnquiryLink.elFilePath AS [File Path], usrChild.usrcName AS [File Type], " & _
                    " EnquiryLink.elDate AS [Date], EnquiryLink.elRemarks AS Remarks" & _
                   " FROM ((Enquiry INNER JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                    " INNER JOIN EnquiryLink ON Enquiry.enqID = EnquiryLink.enqID) " & _
                    " LEFT JOIN usrChild ON EnquiryLink.elType_usrcID = usrChild.usrcID " & _
                    " WHERE" & _
                    " (((Enquiry.empID) In (SELECT TE.empID FROM team AS T " & _
                    " LEFT JOIN TEAMEMPLOYEE AS TE ON T.tID = TE.tID" & _
                    " WHERE T.empID=" & gl_EmpID & ")))"
                    cmd.BaseQuery = qry
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        ' The range is on elDate, the link's date.
                        cmd.Add("elDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("elDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("elDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("elDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery
                    qry &= " ORDER BY EnquiryLink.enqID desc"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)

                Case ReportType.MyPerformance_ProductWiseEnquiry
                    cmd = New ClsConditionBuilder
                    lblHeading.Text = "Enquiry Product Wise"

                    ' Team half of the product-wise enquiry list; it adds the Team Member name,
                    ' and the WHERE on Enquiry.empID turns the RIGHT JOIN into a match on existing
                    ' enquiries only.
                    qry = "SELECT Enquiry.enqID AS [Enquiry No], Enquiry.enqDate AS [Enquiry Date], " & _
                    " Employee.empName AS [Team Member], Enquiry.enqName AS [Customer Name], " & _
                    " Product.prodName AS [Product Name], EnquiryProduct.epRate AS Rate, " & _
                    " EnquiryProduct.epQuantity AS Qty, EnquiryProduct.epAmount AS Amount, " & _
                    " Region.usrcName AS Region,Source.usrcName As [Source] FROM ((((Enquiry RIGHT JOIN EnquiryProduct ON Enquiry.enqID = EnquiryProduct.enqID) " & _
                    " LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID) " & _
                    " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID WHERE" & _
                    " (((Enquiry.empID) In (SELECT TE.empID FROM team AS T " & _
                    " LEFT JOIN TEAMEMPLOYEE AS TE ON T.tID = TE.tID" & _
                    " WHERE T.empID=" & gl_EmpID & ")))"
                    cmd.BaseQuery = qry

                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        ' Both halves filter product lines on the parent enquiry's enqDate.
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery
                    ' Own-rows half. Same columns and joins as the team half, filtered to
                    ' Enquiry.empID equal to gl_EmpID. No ORDER BY is appended after the union.
                    qry1 = " UNION ALL  SELECT Enquiry.enqID AS [Enquiry No], Enquiry.enqDate AS [Enquiry Date], " & _
                    " Employee.empName AS [Team Member], Enquiry.enqName AS [Customer Name], " & _
                    " Product.prodName AS [Product Name], EnquiryProduct.epRate AS Rate, " & _
                    " EnquiryProduct.epQuantity AS Qty, EnquiryProduct.epAmount AS Amount, " & _
                    " Region.usrcName AS Region,Source.usrcName As [Source] FROM ((((Enquiry RIGHT JOIN EnquiryProduct ON Enquiry.enqID = EnquiryProduct.enqID) " & _
                    " LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID) " & _
                    " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID WHERE" & _
                    " Enquiry.empID = " & gl_EmpID & ""
                    cmd.BaseQuery = qry1

                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry2 = cmd.GetQuery
                    qry &= qry2

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)

                Case ReportType.MyPerfomance_FollowupPending
                    cmd = New ClsConditionBuilder
                    lblHeading.Text = "Followup Pending"
                    ' Own enquiries whose enqStatus_syscID is 0, with the same column list as the
                    ' enquiry list at the top. That list's Columns(20) format is not applied here.
                    qry = "SELECT Enquiry.enqID AS [Enquiry No], Enquiry.enqDate AS [Enquiry Date]," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", "" & TimeFormat.HHMM & "", ":") & " AS [Enquiry Time], Enquiry.enqName AS [Customer Name],Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address], Enquiry.enqTelephone AS [Telephone], Enquiry.enqMoblie AS [Mobile],Enquiry.enqEmail AS [Email ID],Enquiry.enqWebsite AS [Web Site], CustomerType.usrcName As [Customer Type], Region.usrcName As [Region], Source.usrcName As [Source]," & _
                  "priority.usrcName AS [Priority],  Enquiry.enqRefferredBy AS [Reffered By],  Enquiry.enqAttendedBy AS [Attended By], Enquiry.enqAmount AS [Enquiry Amount], " & _
                  " Enquiry.enqNextFupDate AS [Next Followup Date]," & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", "" & TimeFormat.HHMM & "", ":") & " AS [Next Followup Time], Enquiry.enqNextFupRemarks AS [Next Followup Remarks], " & _
                  " Enquiry.enqRemindOn AS [Remind On], Enquiry.enqRemarks AS [Enquiry Remarks], enquiryType.usrcName AS [Enquiry Type], Enquiry.enqClosureDate AS [Tentative Closure Date]" & _
                  " FROM ((((Enquiry LEFT JOIN usrChild AS CustomerType ON " & _
                  " Enquiry.enqCustType_usrcID = CustomerType.usrcID) LEFT JOIN usrChild AS Region ON " & _
                  " Enquiry.enqRegion_usrcID = Region.usrcID) LEFT JOIN usrChild AS Source ON " & _
                  " Enquiry.enqSource_usrcID = Source.usrcID) LEFT JOIN usrChild AS priority ON " & _
                  " Enquiry.enqPriority_usrcID = priority.usrcID) LEFT JOIN usrChild AS enquiryType ON " & _
                  " Enquiry.enqType_usrcID = enquiryType.usrcID" & _
                  " WHERE Enquiry.empID=" & gl_EmpID & " AND Enquiry.enqStatus_syscID=0 "

                    cmd.BaseQuery = qry

                    ' Dates
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        ' The range is on enqNextFupDate, so it selects enquiries by their next
                        ' scheduled follow-up. Enquiries with no next date fail every comparison
                        ' and drop out whenever either picker is checked.
                        cmd.Add("enqNextFupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("enqNextFupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("enqNextFupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("enqNextFupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery
                    qry &= " Order by EnqID desc"
                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)
                    wp_SetControlEdition(ReportType.MyPerfomance_FollowupPending)

                Case ReportType.FollowupPending_perEmpid
                    lblHeading.Text = "Followup Pending"
                    cmd = New ClsConditionBuilder
                    ' Team half of pending follow-ups: status 0 and the employee in a team headed
                    ' by gl_EmpID. Employee is joined for the name only, so it adds no duplicate
                    ' rows, unlike the team enquiry list, which also joins team tables.
                    qry = "SELECT en.enqID as [Enquiry No], E.empName as [Employee], " & _
                  " en.enqDate as [Enquiry Date]," & ClsFieldParser.FormatTimeField("en.enqTime", "" & TimeFormat.HHMM & "", ":") & " AS [Enquiry Time], en.enqName AS [Customer Name],en.enqContactPerson AS [Contact Person], EN.enqAddress AS [Address], EN.enqTelephone AS [Telephone], EN.enqMoblie AS [Mobile],EN.enqEmail AS [Email ID],EN.enqWebsite AS [Web Site], CustomerType.usrcName As [Customer Type], Region.usrcName As [Region], Source.usrcName As [Source]," & _
                  "priority.usrcName AS [Priority],  EN.enqRefferredBy AS [Reffered By],  EN.enqAttendedBy AS [Attended By], EN.enqAmount AS [Enquiry Amount], " & _
                  " EN.enqNextFupDate AS [Next Followup Date]," & ClsFieldParser.FormatTimeField("EN.enqNextFupTime", "" & TimeFormat.HHMM & "", ":") & " AS [Next Followup Time], EN.enqNextFupRemarks AS [Next Followup Remarks], " & _
                  " EN.enqRemindOn AS [Remind On], EN.enqRemarks AS [Enquiry Remarks], enquiryType.usrcName AS [Enquiry Type], En.enqClosureDate AS [Tentative Closure Date]" & _
                  " FROM (((((ENQUIRY EN LEFT OUTER JOIN " & _
                  " EMPLOYEE E ON E.EMPID=EN.EMPID) LEFT JOIN usrChild AS CustomerType ON " & _
                  " EN.enqCustType_usrcID = CustomerType.usrcID) LEFT JOIN usrChild AS Region ON " & _
                  " EN.enqRegion_usrcID = Region.usrcID) LEFT JOIN usrChild AS Source ON " & _
                  " EN.enqSource_usrcID = Source.usrcID) LEFT JOIN usrChild AS priority ON " & _
                  " EN.enqPriority_usrcID = priority.usrcID) LEFT JOIN usrChild AS enquiryType ON " & _
                  " EN.enqType_usrcID = enquiryType.usrcID" & _
                  " WHERE EN.enqStatus_syscID = 0 " & _
                  " AND EN.EMPID IN" & _
                  "(SELECT TE.empID FROM team AS T" & _
                  " LEFT JOIN TEAMEMPLOYEE AS TE ON T.tID = TE.tID" & _
                  " WHERE (((T.empID)=" & gl_EmpID & "))) "

                    cmd.BaseQuery = qry
                    ' Dates
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        ' Both halves filter on enqNextFupDate, as in the single-employee pending
                        ' report.
                        cmd.Add("enqNextFupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("enqNextFupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("enqNextFupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("enqNextFupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery


                    ' Own-rows half. Its SELECT list must match the team half column for column,
                    ' and the same enqNextFupDate conditions are added to it through the reused
                    ' builder.
                    qry1 = " UNION ALL  SELECT en.enqID as [Enquiry No], E.empName as [Employee], " & _
                  " en.enqDate as [Enquiry Date]," & ClsFieldParser.FormatTimeField("en.enqTime", "" & TimeFormat.HHMM & "", ":") & " AS [Enquiry Time], en.enqName AS [Customer Name],en.enqContactPerson AS [Contact Person], EN.enqAddress AS [Address], EN.enqTelephone AS [Telephone], EN.enqMoblie AS [Mobile],EN.enqEmail AS [Email ID],EN.enqWebsite AS [Web Site], CustomerType.usrcName As [Customer Type], Region.usrcName As [Region], Source.usrcName As [Source]," & _
                 "priority.usrcName AS [Priority],  EN.enqRefferredBy AS [Reffered By],  EN.enqAttendedBy AS [Attended By], EN.enqAmount AS [Enquiry Amount], " & _
                 " EN.enqNextFupDate AS [Next Followup Date]," & ClsFieldParser.FormatTimeField("EN.enqNextFupTime", "" & TimeFormat.HHMM & "", ":") & " AS [Next Followup Time], EN.enqNextFupRemarks AS [Next Followup Remarks], " & _
                 " EN.enqRemindOn AS [Remind On], EN.enqRemarks AS [Enquiry Remarks], enquiryType.usrcName AS [Enquiry Type], En.enqClosureDate AS [Tentative Closure Date]" & _
                 " FROM (((((ENQUIRY EN LEFT OUTER JOIN " & _
                 " EMPLOYEE E ON E.EMPID=EN.EMPID) LEFT JOIN usrChild AS CustomerType ON " & _
                 " EN.enqCustType_usrcID = CustomerType.usrcID) LEFT JOIN usrChild AS Region ON " & _
                 " EN.enqRegion_usrcID = Region.usrcID) LEFT JOIN usrChild AS Source ON " & _
                 " EN.enqSource_usrcID = Source.usrcID) LEFT JOIN usrChild AS priority ON " & _
                 " EN.enqPriority_usrcID = priority.usrcID) LEFT JOIN usrChild AS enquiryType ON " & _
                 " EN.enqType_usrcID = enquiryType.usrcID" & _
                 " WHERE EN.enqStatus_syscID = 0 " & _
                 " AND En.empID = " & gl_EmpID & ""

                    cmd.BaseQuery = qry1
                    ' Dates
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        cmd.Add("enqNextFupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("enqNextFupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("enqNextFupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("enqNextFupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry2 = cmd.GetQuery
                    qry &= qry2

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)

                    wp_SetControlEdition(ReportType.FollowupPending_perEmpid)

                Case ReportType.MyPerformance_Quotationlist_Customer
                    cmd = New ClsConditionBuilder
                    lblHeading.Text = "Quotation List"
                    ' Quotations of enquiries owned by gl_EmpID. The WHERE names empID without a
                    ' table, so it depends on that name resolving to a single column among
                    ' QuotationHeader and Enquiry.
                    qry = "SELECT qhno AS [Quotation No],QuotationHeader.enqid AS [Enquiry No],qhdate AS [Quotation Date], qhName AS [Customer],qhgrossamount AS [Gross Amount],qhtaxamount AS [Tax Amount], qhnetamount AS [Net Amount]" & _
                  " FROM (QuotationHeader LEFT JOIN Enquiry ON QuotationHeader.enqID = Enquiry.enqID)" & _
                  " WHERE empID = " & gl_EmpID & ""
                    cmd.BaseQuery = qry

                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        cmd.Add("qhdate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("qhdate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("qhdate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("qhdate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery
                    ' Sorting uses qhid, which is not among the selected columns, so rows follow
                    ' that id rather than the displayed Quotation No.
                    qry &= " ORDER BY qhid DESC"
                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)

                Case ReportType.MyPerformance_Quotationlist_Employee
                    cmd = New ClsConditionBuilder
                    lblHeading.Text = "Quotation List"
                    ' Team half of the quotation list. Team membership comes from joining
                    ' TeamEmployee and Team on the enquiry's employee and testing Team.empID, not
                    ' from an IN subquery. A quotation therefore repeats once for each team headed
                    ' by gl_EmpID that its employee belongs to.
                    qry = "SELECT qhno AS [Quotation No],qhdate AS [Quotation Date],QuotationHeader.enqid AS [Enquiry No], qhName AS [Customer],qhgrossamount AS [Gross Amount],qhtaxamount AS [Tax Amount], qhnetamount AS [Net Amount],Employee.empName AS [Employee]" & _
                    " FROM (((QuotationHeader LEFT JOIN Enquiry ON QuotationHeader.enqID = Enquiry.enqID)" & _
                    " LEFT JOIN Employee ON Enquiry.empID = Employee.empID)" & _
                    " LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) " & _
                    " LEFT JOIN Team ON Team.tID = TeamEmployee.tID WHERE Team.empID = " & gl_EmpID & ""

                    cmd.BaseQuery = qry
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        ' Both halves filter on qhdate, the quotation date.
                        cmd.Add("qhdate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("qhdate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("qhdate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("qhdate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery

                    ' Own-rows half: the quotation columns in the same order, without the team
                    ' joins, filtered to Enquiry.empID equal to gl_EmpID.
                    qry1 = " UNION ALL  SELECT qhno AS [Quotation No],qhdate AS [Quotation Date],QuotationHeader.enqid AS [Enquiry No], qhName AS [Customer],qhgrossamount AS [Gross Amount],qhtaxamount AS [Tax Amount], qhnetamount AS [Net Amount],Employee.empName AS [Employee]" & _
                    " FROM (QuotationHeader LEFT JOIN Enquiry ON QuotationHeader.enqID = Enquiry.enqID)" & _
                    " LEFT JOIN Employee ON Enquiry.empID = Employee.empID " & _
                    " WHERE Enquiry.empID = " & gl_EmpID & ""

                    cmd.BaseQuery = qry1
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        cmd.Add("qhdate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("qhdate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("qhdate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("qhdate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry2 = cmd.GetQuery
                    qry &= qry2

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)

                Case ReportType.MyPerformance_Attachments
                    cmd = New ClsConditionBuilder
                    lblHeading.Text = "Followup Attachment(S)"
                    ' This case reads EnquiryFTP instead of EnquiryAttachment and covers only
                    ' gl_EmpID's own enquiries; the similarly named MyPerfomance_Attachments case
                    ' above handles EnquiryAttachment rows of team members.
                    qry = "SELECT EnquiryFTP.enqID AS [Enquiry No],enqName AS [Customer], EnquiryFTP.efFileName AS [File Name], usrChild.usrcName AS [File Type], " & _
                    " EnquiryFTP.efDate AS [Attachment Date], EnquiryFTP.efRemarks AS Remarks" & _
                    " FROM (Enquiry INNER JOIN EnquiryFTP ON " & _
                    " Enquiry.enqID = EnquiryFTP.enqID) " & _
                    " LEFT JOIN usrChild ON EnquiryFTP.efType_usrcID = usrChild.usrcID" & _
                    " WHERE Enquiry.empID=" & gl_EmpID & ""

                    cmd.BaseQuery = qry

                    ' Dates
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        ' The range is on efDate, the EnquiryFTP row's date.
                        cmd.Add("efDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("efDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("efDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("efDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery
                    qry &= " order by EnquiryFTP.enqID desc"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)

                Case ReportType.MyPerformance_ProductWiseQuotation
                    lblHeading.Text = "Product wise quotation"
                    ' No builder and no date conditions: the pickers are ignored, and every
                    ' quotation line for gl_EmpID's enquiries is returned. QuotationDetails is
                    ' LEFT JOINed, so a quotation without details still gives one row with empty
                    ' product fields.
                    qry = "SELECT qhno AS [Quotation No],QuotationHeader.enqID AS [Enquiry No],Product.prodName AS [Product],qhName AS [Customer], " & _
                  "qdUnit AS [Unit],qdRate AS [Rate],qdQty AS [Quantity],qdAmount AS [Amount], qdDescription AS [Description]" & _
                  " FROM ((QuotationHeader  LEFT JOIN QuotationDetails ON QuotationHeader.qhID = QuotationDetails.qhID) LEFT JOIN Enquiry ON Enquiry.enqID = QuotationHeader.enqID) LEFT JOIN Product ON Product.prodID = QuotationDetails.prodID" & _
                  " WHERE Enquiry.empID = " & gl_EmpID & ""

                    ' Bound directly with no ORDER BY and no wp_SetControlEdition call.
                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)

                Case ReportType.MyPerformance_BookedStatusList
                    cmd = New ClsConditionBuilder

                    lblHeading.Text = "Booked List"
                    qry = " SELECT Enquiry.enqID AS [Enquiry No], Enquiry.enqDate AS [Enquiry Date], " & _
                  ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Enquiry Time], " & _
                  " Enquiry.enqName AS [Customer Name], sysChild.syscName AS Status, " & _
                  " usrChild.usrcName AS Reason, Enquiry.enqStatusDate AS [Status Date],enqRefferredby AS [Referred By], " & _
                  " Enquiry.enqStatusRemarks AS [Status Remark], enqAmount AS [Enquiry Amount],Enquiry.enqBookedAmount AS [Booked Amount], " & _
                  "  Enquiry.enqIncentive AS Incentive, Region.usrcName AS Region, " & _
                  " Enquiry.enqPaymentDate AS [Payment Date], [Payment Mode].usrcName AS [Payment Mode], Enquiry.enqBankName AS [Bank Name], Enquiry.enqChequeNo AS [Cheque No], Enquiry.enqAmountPaid AS [Amount Paid], " & _
                  " Enquiry.enqPaymentRemark AS [Payment Remarks] " & _
                  " FROM ((((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
                  " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) " & _
                  " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                  " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                  " LEFT JOIN usrChild AS [Payment Mode] ON Enquiry.enqPaymentType_usrcID = [Payment Mode].usrcID WHERE" & _
                    " (((Enquiry.enqStatus_syscID)= 1) AND ((Employee.empID)=" & gl_EmpID & "))"

                    cmd.BaseQuery = qry
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery
                    qry &= "ORDER BY Enquiry.enqID desc"
                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)
                    wp_SetControlEdition(ReportType.MyPerformance_BookedStatusList)

                Case ReportType.MyPerformance_AttachmentsPerEmpid
                    cmd = New ClsConditionBuilder
                    lblHeading.Text = "Followup Attachment(S)"
                    qry = "SELECT  EnquiryFTP.enqID AS [Enquiry No],enqName AS [Customer], Employee.empName AS [Team Member], usrChild.usrcName AS [File Type], " & _
                    " EnquiryFTP.efFileName AS [File Name], EnquiryFTP.efDate AS [Date], " & _
                    " EnquiryFTP.efRemarks AS [Remarks] FROM ((Enquiry INNER JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                    " INNER JOIN EnquiryFTP ON Enquiry.enqID = EnquiryFTP.enqID) " & _
                    " LEFT JOIN usrChild ON EnquiryFTP.efType_usrcID = usrChild.usrcID WHERE" & _
                    " (((Enquiry.empID) In (SELECT TE.empID FROM team AS T " & _
                    " LEFT JOIN TEAMEMPLOYEE AS TE ON T.tID = TE.tID" & _
                    " WHERE T.empID=" & gl_EmpID & ")))"

                    cmd.BaseQuery = qry

                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        cmd.Add("efDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("efDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("efDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("efDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery
                    qry &= " order by EnquiryFTP.enqID desc"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)

                Case ReportType.MyPerformance_ProductWisePerEmp
                    lblHeading.Text = "Product wise quotation"
                    ' The team and own-rows halves are written as one string joined by UNION ALL,
                    ' with no builder. The date pickers have no effect on this report, and the two
                    ' SELECT lists must stay identical in order.
                    qry = "SELECT qhno AS [Quotation No],QuotationHeader.enqID AS [Enquiry No],Product.prodName AS [Product],qhName AS [Customer], Employee.empName AS [Employee]," & _
                  "qdUnit AS [Unit],qdRate AS [Rate],qdQty AS [Quantity],qdAmount AS [Amount], qdDescription AS [Description]" & _
                  " FROM (((QuotationHeader  LEFT JOIN QuotationDetails ON QuotationHeader.qhID = QuotationDetails.qhID) LEFT JOIN Enquiry ON Enquiry.enqID = QuotationHeader.enqID) LEFT JOIN Product ON Product.prodID = QuotationDetails.prodID) LEFT JOIN Employee ON Enquiry.empID = Employee.empID " & _
                  " WHERE (((Enquiry.empID) In (SELECT TE.empID FROM team AS T " & _
                  " LEFT JOIN TEAMEMPLOYEE AS TE ON T.tID = TE.tID" & _
                  " WHERE T.empID=" & gl_EmpID & "))) UNION ALL " & _
                  " SELECT qhno AS [Quotation No],QuotationHeader.enqID AS [Enquiry No],Product.prodName AS [Product],qhName AS [Customer], Employee.empName AS [Employee]," & _
                  "qdUnit AS [Unit],qdRate AS [Rate],qdQty AS [Quantity],qdAmount AS [Amount], qdDescription AS [Description]" & _
                  " FROM (((QuotationHeader  LEFT JOIN QuotationDetails ON QuotationHeader.qhID = QuotationDetails.qhID) LEFT JOIN Enquiry ON Enquiry.enqID = QuotationHeader.enqID) LEFT JOIN Product ON Product.prodID = QuotationDetails.prodID) LEFT JOIN Employee ON Enquiry.empID = Employee.empID " & _
                  " WHERE Enquiry.empID = " & gl_EmpID & ""

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)

                Case ReportType.MyPerformance_BookedStatusListPerEmpid
                    cmd = New ClsConditionBuilder
                    lblHeading.Text = "Booked List"
                    ' Team half of the booked status list: enqStatus_syscID equal to 1 and the
                    ' enquiry's empID in a team headed by gl_EmpID, with the employee name as the
                    ' fifth column.
                    qry = " SELECT Enquiry.enqID AS [Enquiry No], Enquiry.enqDate AS [Enquiry Date], " & _
                  ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Enquiry Time], " & _
                  " Enquiry.enqName AS [Customer Name],Employee.empName AS [Employee], sysChild.syscName AS Status, " & _
                  " usrChild.usrcName AS Reason, Enquiry.enqStatusDate AS [Status Date],enqRefferredby AS [Referred By], " & _
                  " Enquiry.enqStatusRemarks AS [Status Remark], enqAmount AS [Enquiry Amount],Enquiry.enqBookedAmount AS [Booked Amount], " & _
                  " Enquiry.enqIncentive AS Incentive, Region.usrcName AS Region, " & _
                  " Enquiry.enqPaymentDate AS [Payment Date], [Payment Mode].usrcName AS [Payment Mode], Enquiry.enqBankName AS [Bank Name], Enquiry.enqChequeNo AS [Cheque No], Enquiry.enqAmountPaid AS [Amount Paid], " & _
                  " Enquiry.enqPaymentRemark AS [Payment Remarks] " & _
                  " FROM ((((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
                  " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) " & _
                  " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                  " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                  " LEFT JOIN usrChild AS [Payment Mode] ON Enquiry.enqPaymentType_usrcID = [Payment Mode].usrcID WHERE" & _
                  " Enquiry.enqStatus_syscID = 1 AND Enquiry.empID In " & _
                  " (SELECT TE.empID FROM team AS T " & _
                  " LEFT JOIN TEAMEMPLOYEE AS TE ON T.tID = TE.tID" & _
                  " WHERE T.empID=" & gl_EmpID & ")"

                    cmd.BaseQuery = qry
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        ' Both halves filter on enqStatusDate.
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry = cmd.GetQuery

                    ' Own-rows half; its columns mirror the team half exactly, and it keeps
                    ' enquiries with status 1 owned by gl_EmpID.
                    qry1 = " UNION ALL  SELECT Enquiry.enqID AS [Enquiry No], Enquiry.enqDate AS [Enquiry Date], " & _
                  ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Enquiry Time], " & _
                  " Enquiry.enqName AS [Customer Name],Employee.empName AS [Employee], sysChild.syscName AS Status, " & _
                  " usrChild.usrcName AS Reason, Enquiry.enqStatusDate AS [Status Date],enqRefferredby AS [Referred By], " & _
                  " Enquiry.enqStatusRemarks AS [Status Remark], enqAmount AS [Enquiry Amount],Enquiry.enqBookedAmount AS [Booked Amount], " & _
                  " Enquiry.enqIncentive AS Incentive, Region.usrcName AS Region, " & _
                  " Enquiry.enqPaymentDate AS [Payment Date], [Payment Mode].usrcName AS [Payment Mode], Enquiry.enqBankName AS [Bank Name], Enquiry.enqChequeNo AS [Cheque No], Enquiry.enqAmountPaid AS [Amount Paid], " & _
                  " Enquiry.enqPaymentRemark AS [Payment Remarks] " & _
                  " FROM ((((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
                  " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) " & _
                  " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                  " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                  " LEFT JOIN usrChild AS [Payment Mode] ON Enquiry.enqPaymentType_usrcID = [Payment Mode].usrcID WHERE" & _
                  " Enquiry.enqStatus_syscID = 1 AND Enquiry.empID = " & gl_EmpID & ""

                    cmd.BaseQuery = qry1
                    If (dtpFromDate.Checked) And (dtpToDate.Checked = False) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked) And (dtpToDate.Checked) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, , True)
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    If (dtpFromDate.Checked = False) And (dtpToDate.Checked) Then
                        cmd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, , True)
                    End If

                    qry2 = cmd.GetQuery
                    qry &= qry2

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(qry)
                    wp_SetControlEdition(ReportType.MyPerformance_BookedStatusListPerEmpid)

                Case Else
                    ' Any tag not listed above leaves the grid unbound; the heading still shows
                    ' the node's text set before the Select Case.
                    ultragrdReports.DataSource = Nothing
            End Select

        Catch ex As Exception
            ' Every exception in the method ends here, whether from reading the selected node,
            ' building the SQL, running it or formatting columns. The message shows only
            ' ex.Message, and the grid keeps whatever DataSource was last assigned before the
            ' failure.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region
End Class
