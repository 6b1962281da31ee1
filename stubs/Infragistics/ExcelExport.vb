' Stands in for Infragistics.Win.UltraWinGrid.ExcelExport (Infragistics NetAdvantage for Windows
' Forms: UltraGridExcelExporter). Written from the EQMS callers: Export(grid, fileName) writes
' the grid's visible columns (captions as the first row, in visible-position order), its rows and
' any band summaries to an .xls workbook, written by the NPOI package (HSSF, BIFF8).
Imports System.ComponentModel
Imports System.IO
Imports NPOI.SS.UserModel

Namespace Infragistics.Win.UltraWinGrid.ExcelExport

    Public Class UltraGridExcelExporter
        Inherits Component

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>Writes the grid's visible columns and rows to fileName (replacing it).</summary>
        Public Sub Export(grid As UltraGrid, fileName As String)
            Dim wb As IWorkbook = New NPOI.HSSF.UserModel.HSSFWorkbook()
            Dim sheet As ISheet = wb.CreateSheet("Sheet1")

            Dim band As UltraGridBand = grid.DisplayLayout.Bands(0)
            Dim cols As New List(Of UltraGridColumn)
            For Each c As UltraGridColumn In band.Columns.All
                If Not c.Hidden Then cols.Add(c)
            Next
            ' Stable order by visible position (columns keep their data order where positions tie).
            Dim ordered As List(Of UltraGridColumn) = cols.Select(Function(c, i) New With {c, i}) _
                .OrderBy(Function(x) If(x.c.Header.VisiblePositionSet, x.c.Header.VisiblePosition, x.i)) _
                .ThenBy(Function(x) x.i).Select(Function(x) x.c).ToList()

            Dim headStyle As ICellStyle = wb.CreateCellStyle()
            Dim headFont As IFont = wb.CreateFont()
            headFont.IsBold = True
            headStyle.SetFont(headFont)
            Dim dateStyle As ICellStyle = wb.CreateCellStyle()
            dateStyle.DataFormat = wb.CreateDataFormat().GetFormat("dd/mm/yyyy hh:mm:ss")

            Dim header As IRow = sheet.CreateRow(0)
            For ci As Integer = 0 To ordered.Count - 1
                Dim cell As ICell = header.CreateCell(ci)
                cell.SetCellValue(ordered(ci).Header.Caption)
                cell.CellStyle = headStyle
            Next

            Dim rowCount As Integer = grid.Rows.Count
            For ri As Integer = 0 To rowCount - 1
                Dim row As IRow = sheet.CreateRow(ri + 1)
                Dim gridRow As UltraGridRow = grid.Rows(ri)
                For ci As Integer = 0 To ordered.Count - 1
                    WriteValue(row, ci, gridRow.Cells(ordered(ci).Key).Value, dateStyle)
                Next
            Next

            If band.Summaries.All.Count > 0 Then
                Dim sumRow As IRow = sheet.CreateRow(rowCount + 1)
                For Each s As SummarySettings In band.Summaries.All
                    Dim ci As Integer = ordered.IndexOf(s.Column)
                    If ci < 0 Then Continue For
                    Dim cell As ICell = sumRow.CreateCell(ci)
                    cell.SetCellValue(s.Value(grid))
                    cell.CellStyle = headStyle
                Next
            End If

            ' The callers make C:\Temp\EQMS themselves, but Mono maps a drive-letter path for a file
            ' and for a folder differently: the file's own folder is made here.
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(fileName)))
            Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                wb.Write(fs)
            End Using
            wb.Close()
        End Sub

        Private Shared Sub WriteValue(row As IRow, ci As Integer, v As Object, dateStyle As ICellStyle)
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return
            Dim cell As ICell = row.CreateCell(ci)
            If IsNumber(v.GetType()) Then
                cell.SetCellValue(Convert.ToDouble(v, Globalization.CultureInfo.InvariantCulture))
            ElseIf TypeOf v Is Boolean Then
                cell.SetCellValue(CBool(v))
            ElseIf TypeOf v Is Date Then
                cell.SetCellValue(CDate(v))
                cell.CellStyle = dateStyle
            Else
                cell.SetCellValue(Convert.ToString(v, Globalization.CultureInfo.CurrentCulture))
            End If
        End Sub
    End Class

End Namespace
