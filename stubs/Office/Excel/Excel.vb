' Stands in for the Excel host program as reached through Microsoft.Office.Interop.Excel.
' EQMS (frmUploadCustomer, frmUploadEnquiry, frmUploadParameter, lblWarining) only checks the
' header row of an uploaded workbook: New Application (or ApplicationClass) -> Workbooks.Open(path)
' -> Worksheets("Sheet1") -> Cells(row, col).Value -> Workbook.Close() -> Application.Quit().
' Those are the only members here. The workbook file is read through NPOI (.xls and .xlsx).
Option Strict On

Imports System.IO
Imports System.Runtime.InteropServices
Imports NPOI.SS.UserModel

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>The Excel program.</summary>
    Public Class Application

        Private ReadOnly mo_Workbooks As New Workbooks()

        ''' <summary>The workbooks this program opens.</summary>
        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return mo_Workbooks
            End Get
        End Property

        ''' <summary>Ends the program. A workbook is read whole when it is opened, so nothing is held.</summary>
        Public Sub Quit()
        End Sub

    End Class

    ''' <summary>The creatable class of the program (frmUploadParameter does New ApplicationClass).</summary>
    Public Class ApplicationClass
        Inherits Application
    End Class

    ''' <summary>The workbooks of one Application.</summary>
    Public Class Workbooks

        ''' <summary>Opens a workbook file (.xls or .xlsx) and reads it into memory.</summary>
        Public Function Open(ByVal Filename As String) As Workbook
            If String.IsNullOrEmpty(Filename) OrElse Not File.Exists(Filename) Then
                Throw New COMException("'" & Filename & "' could not be found. Check the spelling of the file name, and verify that the file location is correct.", &H800A03EC)
            End If
            Using lo_Stream As New FileStream(Filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Try
                    Return New Workbook(WorkbookFactory.Create(lo_Stream))
                Catch ex As Exception
                    Throw New COMException("The file format or file extension of '" & Path.GetFileName(Filename) & "' is not valid: " & ex.Message, &H800A03EC)
                End Try
            End Using
        End Function

    End Class

    ''' <summary>One open workbook.</summary>
    Public Class Workbook

        Private ReadOnly mo_Book As IWorkbook

        Friend Sub New(ByVal Book As IWorkbook)
            mo_Book = Book
        End Sub

        ''' <summary>The worksheet with this name (case does not matter, as in Excel); a sheet that
        ''' is not there throws, as Excel does.</summary>
        Public ReadOnly Property Worksheets(ByVal Name As String) As Worksheet
            Get
                For i As Integer = 0 To mo_Book.NumberOfSheets - 1
                    If String.Equals(mo_Book.GetSheetName(i), Name, StringComparison.OrdinalIgnoreCase) Then
                        Return New Worksheet(mo_Book.GetSheetAt(i))
                    End If
                Next
                Throw New COMException("Invalid index.", &H8002000B)
            End Get
        End Property

        ''' <summary>Closes the workbook without saving it.</summary>
        Public Sub Close()
            mo_Book.Close()
        End Sub

    End Class

    ''' <summary>One worksheet.</summary>
    Public Class Worksheet

        Private ReadOnly mo_Sheet As ISheet

        Friend Sub New(ByVal Sheet As ISheet)
            mo_Sheet = Sheet
        End Sub

        ''' <summary>All cells of the sheet; index it with (row, column), both counted from 1.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(mo_Sheet, 1, 1)
            End Get
        End Property

    End Class

    ''' <summary>A range of cells, from its top-left cell.</summary>
    Public Class Range

        Private ReadOnly mo_Sheet As ISheet
        Private ReadOnly mi_Row As Integer
        Private ReadOnly mi_Column As Integer

        Friend Sub New(ByVal Sheet As ISheet, ByVal Row As Integer, ByVal Column As Integer)
            mo_Sheet = Sheet
            mi_Row = Row
            mi_Column = Column
        End Sub

        ''' <summary>The cell at (row, column) counted from 1, relative to the top-left cell of this range.</summary>
        Default Public ReadOnly Property Item(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Range
            Get
                Return New Range(mo_Sheet, mi_Row + RowIndex - 1, mi_Column + ColumnIndex - 1)
            End Get
        End Property

        ''' <summary>What the top-left cell holds: Nothing when empty, else a String, Double, Date or
        ''' Boolean; a formula gives its last calculated result.</summary>
        Public ReadOnly Property Value As Object
            Get
                Dim lo_Row As IRow = mo_Sheet.GetRow(mi_Row - 1)
                If lo_Row Is Nothing Then Return Nothing
                Dim lo_Cell As ICell = lo_Row.GetCell(mi_Column - 1)
                If lo_Cell Is Nothing Then Return Nothing
                Dim le_Type As CellType = lo_Cell.CellType
                If le_Type = CellType.Formula Then le_Type = lo_Cell.CachedFormulaResultType
                Select Case le_Type
                    Case CellType.String
                        Dim ls_Text As String = lo_Cell.StringCellValue
                        If String.IsNullOrEmpty(ls_Text) Then Return Nothing
                        Return ls_Text
                    Case CellType.Numeric
                        If DateUtil.IsCellDateFormatted(lo_Cell) Then
                            Return DateUtil.GetJavaDate(lo_Cell.NumericCellValue)
                        End If
                        Return lo_Cell.NumericCellValue
                    Case CellType.Boolean
                        Return lo_Cell.BooleanCellValue
                    Case Else
                        Return Nothing
                End Select
            End Get
        End Property

    End Class

End Namespace
