' Tests of the Infragistics stand-in (stubs/Infragistics): the grid shows a bound DataTable
' (rows, cells, captions, InitializeLayout) and the Excel exporter writes a workbook that NPOI
' reads back with the same cells.
Imports System
Imports System.Data
Imports System.IO
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports NPOI.SS.UserModel
Imports Xunit

Public Class InfragisticsStandInTests

    Private Shared Function SampleTable() As DataTable
        Dim t As New DataTable("Report")
        t.Columns.Add("Month", GetType(String))
        t.Columns.Add("New Count", GetType(Integer))
        t.Columns.Add("New Amount", GetType(Double))
        t.Columns.Add("Secret", GetType(String))
        t.Rows.Add("January", 3, 1500.5, "x")
        t.Rows.Add("February", 5, 250.25, "y")
        Return t
    End Function

    <Fact>
    Public Sub Grid_BoundToDataTable_ExposesRowsCellsAndRaisesInitializeLayout()
        Using grid As New UltraGrid()
            Dim layouts As Integer = 0
            AddHandler grid.InitializeLayout, Sub(s, e) layouts += 1

            grid.DataSource = SampleTable()

            Assert.Equal(1, layouts)
            Assert.Equal(2, grid.Rows.Count)
            Assert.Equal("February", grid.Rows(1).Cells("Month").Value)
            Assert.Equal(3, grid.Rows(0).Cells("New Count").Value)
            Dim band As UltraGridBand = grid.DisplayLayout.Bands(0)
            Assert.Equal("New Amount", band.Columns("New Amount").Header.Caption)
            Assert.Same(band.Columns(1), band.Columns("new count"))
            Assert.ThrowsAny(Of Exception)(Function() band.Columns("No Such Column"))

            grid.DataSource = Nothing
            Assert.Equal(0, grid.Rows.Count)
            Assert.Equal(1, layouts)
        End Using
    End Sub

    <Theory>
    <InlineData(".xls")>
    <InlineData(".xlsx")>
    Public Sub ExcelExporter_WritesVisibleColumnsAndRows_ThatNpoiReadsBack(extension As String)
        Dim file As String = Path.Combine(Path.GetTempPath(), "ig-export-" & Guid.NewGuid().ToString("N") & extension)
        Try
            Using grid As New UltraGrid(), exporter As New UltraGridExcelExporter()
                grid.DataSource = SampleTable()
                grid.DisplayLayout.Bands(0).Columns("Secret").Hidden = True
                grid.DisplayLayout.Bands(0).Columns("New Count").Header.Caption = "Count"

                exporter.Export(grid, file)
            End Using

            Using fs As New FileStream(file, FileMode.Open, FileAccess.Read)
                Dim wb As IWorkbook = WorkbookFactory.Create(fs)
                Dim sheet As ISheet = wb.GetSheetAt(0)
                Dim head As IRow = sheet.GetRow(0)
                Assert.Equal(3, CInt(head.LastCellNum))
                Assert.Equal("Month", head.GetCell(0).StringCellValue)
                Assert.Equal("Count", head.GetCell(1).StringCellValue)
                Assert.Equal("New Amount", head.GetCell(2).StringCellValue)
                Assert.Equal("January", sheet.GetRow(1).GetCell(0).StringCellValue)
                Assert.Equal(3.0, sheet.GetRow(1).GetCell(1).NumericCellValue)
                Assert.Equal(250.25, sheet.GetRow(2).GetCell(2).NumericCellValue)
                Assert.Equal(2, sheet.LastRowNum)
            End Using
        Finally
            If System.IO.File.Exists(file) Then System.IO.File.Delete(file)
        End Try
    End Sub

End Class
