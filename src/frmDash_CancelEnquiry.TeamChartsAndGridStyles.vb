' Partial Public Class frmDash_CancelEnquiry holds the team dashboard for cancelled enquiries
' (enqStatus_syscID = 3) in the date range picked on the form. wp_FillTeamData runs four queries
' in turn: cancellations per day, per reason, per product count and per product value. Each result
' fills a chart and, except the daily one, a grid whose third column is filled in afterwards with
' each row's share of the total. Each query is one SQL string made of two fragments: the first
' opens an outer SELECT over a derived table and ends with UNION ALL, and the second closes it, so
' the fragments must be joined in that order. The wp_AddTableStyles_* methods size and align the
' grids once they are bound.
Partial Public Class frmDash_CancelEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Runs after dtpFromDate and dtpToDate are set and uses wl_TeamID and lg_Edition; any failure
    ''' shows a message box and skips the remaining sections, leaving charts already bound as they
    ''' are.
    ''' </summary>
    Private Sub wp_FillTeamData()

        Dim ldt_Cancel_Enquiry As New DataTable
        Dim ldt_Cancel_Reason As New DataTable
        Dim ldt_Cancel_Product As New DataTable
        Dim ldt_Cancel_Prod_Value As New DataTable
        Dim ld_TotCount As Double = 0.0
        Dim lt_CB As ClsConditionBuilder
        Dim ls_SubQuery1 As String = ""
        Dim ls_SubQuery2 As String = ""
        lt_CB = New ClsConditionBuilder

        ' Stores the picker dates as yyyy/MM/dd text in the form-level fields; the queries below
        ' take their date range from the pickers through the condition builder instead.
        ls_FromDate = Format(dtpFromDate.Value, "yyyy/MM/dd")
        ls_ToDate = Format(dtpToDate.Value, "yyyy/MM/dd")

        Try

            ls_SQL = ""

            ' Access-style editions use format(); the UK editions use SQL Server's convert style
            ' 103 (dd/mm/yyyy); an edition not listed here leaves the fragment empty.
            Select Case lg_Edition
                Case eEditions.Enterprise, eEditions.Professional, eEditions.Premium, eEditions.LifeBroker
                    ' The outer SELECT and the opening "FROM (" live in this first fragment; the
                    ' matching ") AS T" is added to the second fragment further down.
                    ls_SubQuery1 = " SELECT Sum(Enquiry1) AS [Enquiry],Date FROM ( SELECT Count(Enquiry.enqID) AS [Enquiry1], " & _
                                    " format(Enquiry.enqStatusDate,'dd-MMM-yyyy') AS [Date] FROM Enquiry WHERE Enquiry.enqStatus_syscID = 3 And " & _
                                    " Enquiry.empID IN (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"
                Case eEditions.UK, eEditions.UKLifeBroker
                    ls_SubQuery1 = " SELECT Sum(Enquiry1) AS [Enquiry],Date FROM ( SELECT Count(Enquiry.enqID) AS [Enquiry1], " & _
                               " convert(varchar,Enquiry.enqStatusDate,103) AS [Date] FROM Enquiry WHERE Enquiry.enqStatus_syscID = 3 And " & _
                               " Enquiry.empID IN (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"
            End Select


            lt_CB.BaseQuery = ls_SubQuery1
            ' Adds the date-range condition on enqStatusDate to the base query; GetQuery then
            ' returns the combined text.
            lt_CB.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)

            ls_SubQuery1 = lt_CB.GetQuery

            ' Inner rows are counted per status date and per employee, and UNION ALL keeps
            ' duplicate rows from both branches so the outer Sum counts them all.
            ls_SubQuery1 = ls_SubQuery1 & " GROUP BY Enquiry.enqStatusDate,Enquiry.EmpID UNION ALL "

            ' Each fragment gets its own new builder, so the date condition added to the previous
            ' one is not carried into this query.
            lt_CB = New ClsConditionBuilder

            Select Case lg_Edition

                Case eEditions.Enterprise, eEditions.Professional, eEditions.Premium, eEditions.LifeBroker
                    ' This branch matches employees through the Team table, while the first
                    ' fragment uses TeamEmployee; both branches yield the same Enquiry1 and Date
                    ' columns for the union.
                    ls_SubQuery2 = " SELECT Count(Enquiry.enqID) AS [Enquiry1], " & _
                                    " format(Enquiry.enqStatusDate,'dd-MMM-yyyy') AS [Date] FROM Enquiry WHERE Enquiry.enqStatus_syscID = 3 And " & _
                                    " Enquiry.empID IN (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"
                Case eEditions.UK, eEditions.UKLifeBroker
                    ls_SubQuery2 = " SELECT Count(Enquiry.enqID) AS [Enquiry1], " & _
                                     " convert(varchar,Enquiry.enqStatusDate,103) AS [Date] FROM Enquiry WHERE Enquiry.enqStatus_syscID = 3 And " & _
                                     " Enquiry.empID IN (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"
            End Select

            lt_CB.BaseQuery = ls_SubQuery2
            lt_CB.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)

            ls_SubQuery2 = lt_CB.GetQuery

            ' Closes derived table T and sums per formatted date, e.g. two employees with 2
            ' cancellations each on one day give inner rows 2 and 2 and one outer row of 4.
            ls_SubQuery2 = ls_SubQuery2 & " GROUP BY Enquiry.enqStatusDate,Enquiry.EmpID) AS T GROUP BY Date"
            ls_SQL = ls_SubQuery1 & ls_SubQuery2

            ' Fills the local table; its columns are Enquiry then Date, the names used by the
            ' chart binding and Compute below.
            clsDataStore.Access.FillStatement(ls_SQL, ldt_Cancel_Enquiry)

            If ldt_Cancel_Enquiry.Rows.Count > 0 Then
                ultraCancelEnquiryChart.DataSource = ldt_Cancel_Enquiry
                ultraCancelEnquiryChart.DataBind()
                ultraCancelEnquiryChart.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Custom
                ' Y axis runs from 0 to one above the highest daily count, e.g. a peak of 5 gives
                ' a range of 0 to 6, so the tallest point is not on the top edge.
                ultraCancelEnquiryChart.Axis.Y.RangeMax = ldt_Cancel_Enquiry.Compute("Max(Enquiry)", "") + 1
                ultraCancelEnquiryChart.Axis.Y.RangeMin = 0
                ultraCancelEnquiryChart.Axis.X.ScrollScale.Visible = True
                ultraCancelEnquiryChart.Axis.Y.ScrollScale.Visible = True
            Else
                ' An empty result unbinds the chart so it does not keep data from an earlier run.
                ultraCancelEnquiryChart.DataSource = Nothing
            End If

            ls_SQL = String.Empty
            ls_SubQuery1 = String.Empty
            ls_SubQuery2 = String.Empty
            lt_CB = New ClsConditionBuilder

            Select Case lg_Edition
                Case eEditions.Enterprise, eEditions.Professional, eEditions.Premium, eEditions.LifeBroker
                    ' cdbl(0) (CAST(0 AS float) for UK) gives the outer % column a floating type
                    ' so it can later hold fractional percentages; the inner 0 AS [%] is not
                    ' selected by the outer query.
                    ls_SubQuery1 = "SELECT Reason,Sum(Enquiry1) AS [Enquiry],cdbl(0) AS [%] FROM ( SELECT " & _
                     " iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Reason]," & _
                     " Count(Enquiry.enqID) AS [Enquiry1],0 AS [%] FROM Enquiry RIGHT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID" & _
                     " WHERE Enquiry.enqStatus_syscID = 3 And " & _
                     " Enquiry.empID IN (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"
                Case eEditions.UK, eEditions.UKLifeBroker
                    ls_SubQuery1 = "SELECT Reason,Sum(Enquiry1) AS [Enquiry],CAST(0 AS float) AS [%] FROM ( SELECT " & _
                     " isnull(usrChild.usrcName,' ') AS [Reason]," & _
                     " Count(Enquiry.enqID) AS [Enquiry1],0 AS [%] FROM Enquiry RIGHT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID" & _
                     " WHERE Enquiry.enqStatus_syscID = 3 And " & _
                     " Enquiry.empID IN (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"
            End Select

            lt_CB.BaseQuery = ls_SubQuery1
            lt_CB.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)

            ls_SubQuery1 = lt_CB.GetQuery

            ' Inner rows are grouped by reason name only; the outer query merges the two branches
            ' per Reason.
            ls_SubQuery1 = ls_SubQuery1 & " GROUP BY usrChild.usrcName UNION ALL "

            lt_CB = New ClsConditionBuilder

            Select Case lg_Edition
                Case eEditions.Enterprise, eEditions.Professional, eEditions.Premium, eEditions.LifeBroker

                    ls_SubQuery2 = " SELECT  iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Reason]," & _
                        " Count(Enquiry.enqID) AS [Enquiry1],0 AS [%] FROM Enquiry RIGHT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID" & _
                        " WHERE Enquiry.enqStatus_syscID = 3 And " & _
                        " Enquiry.empID IN " & _
                        " (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"

                Case eEditions.UK, eEditions.UKLifeBroker
                    ls_SubQuery2 = " SELECT  isnull(usrChild.usrcName,' ') AS [Reason]," & _
                        " Count(Enquiry.enqID) AS [Enquiry1],0 AS [%] FROM Enquiry RIGHT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID" & _
                        " WHERE Enquiry.enqStatus_syscID = 3 And " & _
                        " Enquiry.empID IN " & _
                        " (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"
            End Select

            lt_CB.BaseQuery = ls_SubQuery2
            lt_CB.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)

            ls_SubQuery2 = lt_CB.GetQuery

            ' Closes T and sums per reason, so the grid shows Reason, Enquiry and % in that order,
            ' the order the column indexes below rely on.
            ls_SubQuery2 = ls_SubQuery2 & " GROUP BY usrChild.usrcName) AS T GROUP BY Reason"

            ls_SQL = ls_SubQuery1 & ls_SubQuery2

            clsDataStore.Access.FillStatement(ls_SQL, ldt_Cancel_Reason)

            If ldt_Cancel_Reason.Rows.Count > 0 Then
                ultraPieReasonChart.DataSource = ldt_Cancel_Reason
                ultraPieReasonChart.DataBind()
                ' The grid and the pie chart share one DataTable, so the % values written into the
                ' grid cells also land in that table.
                grdCancelReason.DataSource = ldt_Cancel_Reason

                ' Runs after DataSource is set because the style method addresses columns by index
                ' and they exist only once the grid is bound.
                wp_AddTableStyles_Reason()

                ld_TotCount = 0.0
                ld_TotCount = ldt_Cancel_Reason.Compute("Sum(Enquiry)", "")

                ' A zero total skips the loop, leaving % at 0 instead of dividing by zero.
                If ld_TotCount <> 0.0 Then
                    For Each lr_Dr As DataGridViewRow In grdCancelReason.Rows
                        ' Column 1 is the count and column 2 the %, e.g. counts 3 and 1 give a
                        ' total of 4 and shares of 75 and 25.
                        lr_Dr.Cells.Item(2).Value = Math.Round(lr_Dr.Cells.Item(1).Value / ld_TotCount * 100, 2)
                    Next
                End If
            Else
                grdCancelReason.DataSource = Nothing
                ultraPieReasonChart.DataSource = Nothing
            End If

            ls_SQL = String.Empty
            ls_SubQuery1 = String.Empty
            ls_SubQuery2 = String.Empty
            lt_CB = New ClsConditionBuilder


            ' The product query has no edition branch, so the same text goes to every edition;
            ' products come in through EnquiryProduct, so an enquiry with several products counts
            ' once per product.
            ls_SubQuery1 = "SELECT ProductName AS [Product Name], Sum(Count) AS [Count],0.0 AS [%] FROM ( SELECT " & _
                    " Product.prodName AS [ProductName]," & _
                    "count(Enquiry.enqID) AS [Count],0 AS [%]" & _
                    " FROM (Enquiry RIGHT JOIN EnquiryProduct ON Enquiry.enqID = EnquiryProduct.enqID) LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID" & _
                     " WHERE Enquiry.enqStatus_syscID = 3 And " & _
                     " Enquiry.empID IN (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"

            lt_CB.BaseQuery = ls_SubQuery1

            lt_CB.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)

            ls_SubQuery1 = lt_CB.GetQuery

            ls_SubQuery1 = ls_SubQuery1 & " GROUP BY Product.prodName UNION ALL "

            ls_SubQuery2 = " SELECT  Product.prodName AS [ProductName]," & _
                    "count(Enquiry.enqID) AS [Count],0 AS [%]" & _
                    " FROM (Enquiry RIGHT JOIN EnquiryProduct ON Enquiry.enqID = EnquiryProduct.enqID) LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID" & _
                    " WHERE Enquiry.enqStatus_syscID = 3 And " & _
                    " Enquiry.empID IN " & _
                    " (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"

            lt_CB.BaseQuery = ls_SubQuery2

            lt_CB.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_SubQuery2 = lt_CB.GetQuery

            ' Closes T and sums per product name; the column aliases [Product Name], [Count] and
            ' [%] become the grid headers.
            ls_SubQuery2 = ls_SubQuery2 & " GROUP BY Product.prodName) AS T GROUP BY ProductName"

            ls_SQL = ls_SubQuery1 & ls_SubQuery2

            clsDataStore.Access.FillStatement(ls_SQL, ldt_Cancel_Product)

            If ldt_Cancel_Product.Rows.Count > 0 Then
                ultraPieProductChart.DataSource = ldt_Cancel_Product
                ultraPieProductChart.DataBind()
                grdCancelProduct.DataSource = ldt_Cancel_Product

                ' Styles are applied before the % loop; both rely on the bound column order
                ' Product Name, Count, %.
                wp_AddTableStyles_ProductCount()

                ld_TotCount = 0.0
                ld_TotCount = ldt_Cancel_Product.Compute("Sum(Count)", "")

                For Each lr_Dr As DataGridViewRow In grdCancelProduct.Rows
                    ' Share of each product in the total count, rounded to two decimals, e.g. 1 of
                    ' 8 gives 12.5.
                    lr_Dr.Cells.Item(2).Value = Math.Round(lr_Dr.Cells.Item(1).Value / ld_TotCount * 100, 2)
                Next
            Else
                ultraPieProductChart.DataSource = Nothing
                grdCancelProduct.DataSource = Nothing
            End If

            ls_SQL = String.Empty
            ls_SubQuery1 = String.Empty
            ls_SubQuery2 = String.Empty
            lt_CB = New ClsConditionBuilder

            '--------------------------------------------------------------------------Based On Value----------------------

            ls_SubQuery1 = "SELECT ProductName AS [Product Name],Sum(Count) AS [Count],0.0 AS [%] FROM ( SELECT" & _
                   " Product.prodName AS [ProductName]," & _
                   "Sum(EnquiryProduct.epAmount) AS [Count],0 AS [%]" & _
                   " FROM (Enquiry RIGHT JOIN EnquiryProduct ON Enquiry.enqID = EnquiryProduct.enqID) LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID" & _
                   " WHERE Enquiry.enqStatus_syscID = 3 And " & _
                   " Enquiry.empID IN (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"

            ' The value section has the same shape as the count section but sums
            ' EnquiryProduct.epAmount into the column still named Count, so the grid layout and %
            ' loop stay the same.
            lt_CB.BaseQuery = ls_SubQuery1

            lt_CB.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)

            ls_SubQuery1 = lt_CB.GetQuery

            ls_SubQuery1 = ls_SubQuery1 & " GROUP BY Product.prodName UNION ALL "

            ls_SubQuery2 = " SELECT Product.prodName AS [ProductName]," & _
                   "Sum(EnquiryProduct.epAmount) AS [Count],0 AS [%]" & _
                   " FROM (Enquiry RIGHT JOIN EnquiryProduct ON Enquiry.enqID = EnquiryProduct.enqID) LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID" & _
                   " WHERE Enquiry.enqStatus_syscID = 3 And " & _
                   " Enquiry.empID IN " & _
                   " (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"

            lt_CB.BaseQuery = ls_SubQuery2

            lt_CB.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)

            ls_SubQuery2 = lt_CB.GetQuery

            ls_SubQuery2 = ls_SubQuery2 & " GROUP BY Product.prodName) AS T GROUP BY ProductName"

            ls_SQL = ls_SubQuery1 & ls_SubQuery2

            clsDataStore.Access.FillStatement(ls_SQL, ldt_Cancel_Prod_Value)

            If ldt_Cancel_Prod_Value.Rows.Count > 0 Then
                ultraPieProductValue.DataSource = ldt_Cancel_Prod_Value
                ultraPieProductValue.DataBind()
                grdProductValue.DataSource = ldt_Cancel_Prod_Value


                wp_AddTableStyles_ProductValue()
                ld_TotCount = 0.0
                ' Sum returns DBNull when every epAmount is null, so the total stays 0.0 in that
                ' case and the zero check below skips the % loop.
                If Not IsDBNull(ldt_Cancel_Prod_Value.Compute("Sum(Count)", "")) Then ld_TotCount = ldt_Cancel_Prod_Value.Compute("Sum(Count)", "")


                If ld_TotCount <> 0.0 Then
                    For Each lr_Dr As DataGridViewRow In grdProductValue.Rows
                        lr_Dr.Cells.Item(2).Value = Math.Round(lr_Dr.Cells.Item(1).Value / ld_TotCount * 100, 2)
                    Next
                End If
            Else
                ultraPieProductValue.DataSource = Nothing
                grdProductValue.DataSource = Nothing
            End If

        Catch ex As Exception
            ' Errors from any section, including SQL or binding errors, end up here as a critical
            ' message titled EQMS.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
    ''' <summary>
    ''' Lays out the reason grid by column index (reason, count, %), so it must run only after
    ''' grdCancelReason is bound to a table with at least three columns; otherwise Columns() throws
    ''' and the message is shown.
    ''' </summary>
    Private Sub wp_AddTableStyles_Reason()
        Try
            With grdCancelReason

                .Columns(0).Width = 279

                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).Width = 50
                ' The later alignment is the one that takes effect, so the count column ends up
                ' right-aligned.
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(2).Width = 50
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the same three-column layout as the product count grid on grdProductValue, which holds
    ''' summed amounts instead of counts.
    ''' </summary>
    Private Sub wp_AddTableStyles_ProductValue()

        Try
            With grdProductValue
                .Columns(0).Width = 200

                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).Width = 80
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(2).Width = 54
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Lays out grdCancelProduct by index as Product Name, Count and %, using the same widths as
    ''' the product value grid.
    ''' </summary>
    Private Sub wp_AddTableStyles_ProductCount()

        'Adds table styles.
        Try

            With grdCancelProduct
                .Columns(0).Width = 200

                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).Width = 80
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(2).Width = 54
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
End Class
