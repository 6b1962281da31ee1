' Fills an employee dashboard with four views of booked enquiries (status 1) for employee wl_EmpID
' between the two date pickers: a count-per-date chart, plus reason, product-count and
' product-value pies, each pie paired with a grid. wp_Fill runs the four stages in a fixed order.
' Each stage picks an SQL dialect by lg_Edition, adds the employee and date filters through a new
' ClsConditionBuilder, appends GROUP BY and loads a DataTable through
' clsDataStore.Access.FillStatement. A table with rows is bound to its chart and grid, and the
' grid's third column is then filled with each row's share of the total; an empty table unbinds
' its controls. All stages share ls_SQL and ll_SumTotal, and a single Try covers them.
#Region " Imports "

Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports System.Math
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Core.Layers
Imports Infragistics.Win
#End Region

Partial Public Class frmDash_BookedEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Windows Form Designer generated code "
#End Region

#Region "     Variable      "   '-------------------------------------------<Variable>

#End Region    '----------------------------------------------------------    </Variable>

    ''' <summary>
    ''' Builds and binds all four result sets, one after another, for the range in dtpFromDate and
    ''' dtpToDate. Rerunning it rebinds every control from fresh tables, so nothing from an earlier
    ''' fill is reused.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ldt_Book As New DataTable()
        Dim ldt_Reason As New DataTable
        Dim ldt_Product As New DataTable
        Dim ldt_Value As New DataTable
        Dim ll_SumTotal As Double = 0.0
        ' Each stage starts from a new builder, so each query gets its own base query and
        ' conditions.
        Dim lCon As New ClsConditionBuilder

        ' Keeps the chosen range as yyyy/MM/dd text in form-level fields; the filters below are
        ' given the picker values directly.
        ls_FromDate = Format(dtpFromDate.Value, "yyyy/MM/dd")
        ls_ToDate = Format(dtpToDate.Value, "yyyy/MM/dd")
        Try
            'Book Enquiry for Given Date Range
            Select Case lg_Edition
                ' These editions get the dialect that understands format, iif, isnull(x)=true and
                ' cdbl; editions 4 and 7 get the T-SQL forms convert, isnull(x,y) and cast.
                Case 1, 2, 3, 6
                    ls_SQL = "SELECT Count(Enquiry.enqID) AS [Enquiry], format(Enquiry.enqStatusDate,'dd-MMM-yyyy') " & _
                        "AS [Date] FROM(Enquiry) WHERE Enquiry.enqStatus_syscID = 1 "

                Case 4, 7
                    ' Style 103 in convert renders the date as dd/mm/yyyy, so the Date label
                    ' differs between the two dialect branches.
                    ls_SQL = "SELECT Count(Enquiry.enqID) AS [Enquiry], convert(varchar,Enquiry.enqStatusDate,103)" & _
                      " AS [Date] FROM Enquiry WHERE Enquiry.enqStatus_syscID = 1 "
            End Select
            With lCon
                .BaseQuery = ls_SQL
                ' The last two filters narrow every query to one employee and to status dates
                ' between the two picker values.
                .Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
                .Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, _
                ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                ls_SQL = .GetQuery
            End With

            ' GROUP BY is appended after GetQuery so that it follows the WHERE conditions the
            ' builder added.
            ls_SQL += " GROUP BY Enquiry.enqStatusDate,Enquiry.EmpID"
            clsDataStore.Access.FillStatement(ls_SQL, ldt_Book)
            If ldt_Book.Rows.Count > 0 Then
                ultraBookEnquiryChart.DataSource = ldt_Book
                ultraBookEnquiryChart.DataBind()
                ultraBookEnquiryChart.Axis.Y.RangeType = AxisRangeType.Custom
                ' Compute returns the largest Enquiry count, and adding 1 leaves headroom above
                ' the tallest bar. For example, a maximum of 5 gives a Y axis running from 0 to 6.
                ultraBookEnquiryChart.Axis.Y.RangeMax = ldt_Book.Compute("Max(Enquiry)", "") + 1
                ultraBookEnquiryChart.Axis.Y.RangeMin = 0
                ultraBookEnquiryChart.Axis.X.ScrollScale.Visible = True
                ultraBookEnquiryChart.Axis.Y.ScrollScale.Visible = True
            Else
                ' With no rows the chart is unbound, so data from an earlier fill is not left on
                ' screen.
                ultraBookEnquiryChart.DataSource = Nothing
            End If

            'Book Reason for Given Date Range
            ls_SQL = String.Empty
            lCon = New ClsConditionBuilder
            Select Case lg_Edition
                Case 1, 2, 3, 6
                    ' A null reason name becomes a single space, so enquiries that have no reason
                    ' are grouped and shown under a blank label. cdbl(0) makes [%] a floating
                    ' column that the grid later fills with decimal percentages.
                    ls_SQL = "SELECT  iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Reason]," & _
                    "Count(Enquiry.enqID) AS [Enquiry],cdbl(0) AS [%] FROM Enquiry LEFT JOIN usrChild ON " & _
                        "Enquiry.enqReason_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID = 1 "

                Case 4, 7
                    ls_SQL = "SELECT isnull(usrChild.usrcName,' ') AS [Reason],Count(Enquiry.enqID) AS [Enquiry]," & _
                    "cast(0 as float) AS [%] FROM Enquiry LEFT JOIN usrChild ON " & _
                        "Enquiry.enqReason_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID = 1 "
            End Select
            With lCon
                .BaseQuery = ls_SQL
                .Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
                .Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, _
                ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                ls_SQL = .GetQuery
            End With
            ls_SQL += " GROUP BY usrChild.usrcName"
            clsDataStore.Access.FillStatement(ls_SQL, ldt_Reason)
            If ldt_Reason.Rows.Count > 0 Then
                ultraPieReasonChart.DataSource = ldt_Reason
                ultraPieReasonChart.DataBind()
                ' The grid and the pie share one DataTable, so writing to a grid cell changes that
                ' table's row.
                grdBookReason.DataSource = ldt_Reason
                With grdBookReason
                    .Columns(0).Width = 278
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(1).Width = 50
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(2).Width = 50
                    .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End With
                ll_SumTotal = 0.0
                ' Compute sums the Enquiry counts across all reason rows. The zero check below
                ' skips the percentage pass when that total is zero.
                ll_SumTotal = ldt_Reason.Compute("Sum(Enquiry)", "")
                If ll_SumTotal <> 0.0 Then
                    For Each lrow As DataGridViewRow In grdBookReason.Rows
                        ' Share of the total to two decimals. For example, counts 2 and 1 give a
                        ' total of 3, so the rows get 66.67 and 33.33.
                        lrow.Cells(2).Value = Math.Round((((lrow.Cells(1).Value / ll_SumTotal) * 100)), 2)
                    Next
                End If
            Else
                ultraPieReasonChart.DataSource = Nothing
                grdBookReason.DataSource = Nothing
            End If

            'Book Booked Product Count
            ls_SQL = String.Empty
            lCon = New ClsConditionBuilder
            Select Case lg_Edition
                Case 1, 2, 3, 6
                    ' The nested RIGHT JOINs start from OrderProduct, so order lines with no
                    ' matching product still count under a blank name. The WHERE on Enquiry
                    ' columns then keeps only lines whose enquiry has status 1.
                    ls_SQL = "SELECT iif(isnull(Product.prodName)=true,' ',Product.prodName)" & _
                        " AS [Product Name],Count(OrderProduct.enqID) AS [Count],cdbl(0) AS [%] FROM" & _
                        " Product RIGHT JOIN (Enquiry RIGHT JOIN OrderProduct ON " & _
                        " Enquiry.enqID = OrderProduct.enqID) ON Product.prodID =" & _
                        " OrderProduct.prodID WHERE Enquiry.enqStatus_syscID = 1 "

                Case 4, 7
                    ls_SQL = "SELECT isnull(Product.prodName,' ')" & _
                        " AS [Product Name],Count(OrderProduct.enqID) AS [Count],cast(0 as float) AS [%] FROM" & _
                        " Product RIGHT JOIN (Enquiry RIGHT JOIN OrderProduct ON " & _
                        " Enquiry.enqID = OrderProduct.enqID) ON Product.prodID =" & _
                        " OrderProduct.prodID WHERE Enquiry.enqStatus_syscID = 1 "
            End Select
            With lCon
                .BaseQuery = ls_SQL
                .Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
                .Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, _
                ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                ls_SQL = .GetQuery
            End With

            ls_SQL += " GROUP BY Product.prodName"
            clsDataStore.Access.FillStatement(ls_SQL, ldt_Product)
            If ldt_Product.Rows.Count > 0 Then
                ultraPieProductChart.DataSource = ldt_Product
                ultraPieProductChart.DataBind()
                grdProductCount.DataSource = ldt_Product
                With grdProductCount
                    .Columns(0).Width = 200
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(1).Width = 80
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(2).Width = 54
                    .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End With
                ll_SumTotal = 0.0
                ' The total is the sum of the per-product line counts and is the divisor for every
                ' row's percentage below.
                ll_SumTotal = ldt_Product.Compute("Sum(Count)", "")

                For Each lrow As DataGridViewRow In grdProductCount.Rows
                    ' For example, counts 3 and 1 give a total of 4, so the rows get 75 and 25.
                    lrow.Cells(2).Value = Math.Round((((lrow.Cells(1).Value / ll_SumTotal) * 100)), 2)
                Next
            Else
                ultraPieProductChart.DataSource = Nothing
                grdProductCount.DataSource = Nothing
            End If

            'Book Booked Product Total values
            ls_SQL = String.Empty
            lCon = New ClsConditionBuilder
            Select Case lg_Edition
                Case 1, 2, 3, 6
                    ' Sums opAmount per product name instead of counting lines, so this pie shows
                    ' booked value rather than volume.
                    ls_SQL = "SELECT  iif(isnull(Product.prodName)=true,' ',Product.prodName) AS [Name]," & _
                    "Sum(OrderProduct.opAmount) AS [ProductValue],cdbl(0) AS [%] FROM Product RIGHT JOIN " & _
                        "(Enquiry RIGHT JOIN OrderProduct ON Enquiry.enqID =  OrderProduct.enqID) ON Product.prodID =" & _
                         " OrderProduct.prodID WHERE Enquiry.enqStatus_syscID = 1"
                Case 4, 7
                    ls_SQL = "SELECT isnull(Product.prodName,' ') AS [Name],Sum(OrderProduct.opAmount) AS [ProductValue]," & _
                    "cast(0 as float) AS [%] FROM Product RIGHT JOIN (Enquiry RIGHT JOIN OrderProduct ON Enquiry.enqID =  OrderProduct.enqID) " & _
                    "ON Product.prodID = OrderProduct.prodID WHERE Enquiry.enqStatus_syscID = 1"
            End Select
            With lCon
                .BaseQuery = ls_SQL
                .Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)
                .Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, _
                ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                ls_SQL = .GetQuery
            End With

            ls_SQL += " GROUP BY Product.prodName"
            clsDataStore.Access.FillStatement(ls_SQL, ldt_Value)
            If ldt_Value.Rows.Count > 0 Then
                ultraPieProductValue.DataSource = ldt_Value
                ultraPieProductValue.DataBind()
                grdProductValue.DataSource = ldt_Value
                With grdProductValue
                    .Columns(0).Width = 200
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(1).Width = 80
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(2).Width = 54
                    .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End With
                ll_SumTotal = 0.0
                ' For example, values 300 and 100 give a total of 400, so the rows get 75 and 25.
                ' The zero check stops the division when every amount is zero.
                ll_SumTotal = ldt_Value.Compute("Sum(ProductValue)", "")
                If ll_SumTotal <> 0.0 Then
                    For Each lrow As DataGridViewRow In grdProductValue.Rows
                        lrow.Cells(2).Value = Math.Round((((lrow.Cells(1).Value / ll_SumTotal) * 100)), 2)
                    Next
                End If
            Else
                ultraPieProductValue.DataSource = Nothing
                grdProductValue.DataSource = Nothing
            End If

        Catch ex As Exception
            ' Any failure ends the fill at that point, so later stages are not rebuilt and earlier
            ' ones keep their new bindings.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' This method has no body, so a call through ITransaction.wp_Retrieve does nothing on this
    ''' form.
    ''' </summary>
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub
End Class
