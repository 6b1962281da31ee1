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

    ''' <summary>The Excel program. CreateObject("Excel.Application") finds it by its ProgId.</summary>
    <ProgId("Excel.Application")>
    Public Class Application

        Private ReadOnly mo_Workbooks As New Workbooks()

        ''' <summary>The workbooks this program has open.</summary>
        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return mo_Workbooks
            End Get
        End Property

        ''' <summary>Ends the program: every workbook still open is closed without saving.</summary>
        Public Sub Quit()
            mo_Workbooks.CloseAll()
        End Sub

    End Class

    ''' <summary>The creatable class of the program (frmUploadParameter does New ApplicationClass).</summary>
    Public Class ApplicationClass
        Inherits Application
    End Class

    ''' <summary>The open workbooks of one Application.</summary>
    Public Class Workbooks

        Private ReadOnly mo_Open As New List(Of Workbook)

        ''' <summary>Opens a workbook file (.xls or .xlsx) and reads it into memory.</summary>
        Public Function Open(ByVal Filename As String) As Workbook
            If String.IsNullOrEmpty(Filename) OrElse Not File.Exists(Filename) Then
                Throw New COMException("'" & Filename & "' could not be found. Check the spelling of the file name, and verify that the file location is correct.", &H800A03EC)
            End If
            Dim lo_Book As IWorkbook
            Using lo_Stream As New FileStream(Filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Try
                    lo_Book = WorkbookFactory.Create(lo_Stream)
                Catch ex As Exception
                    Throw New COMException("The file format or file extension of '" & Path.GetFileName(Filename) & "' is not valid: " & ex.Message, &H800A03EC)
                End Try
            End Using
            Dim lo_Workbook As New Workbook(Me, lo_Book)
            mo_Open.Add(lo_Workbook)
            Return lo_Workbook
        End Function

        Friend Sub Remove(ByVal Book As Workbook)
            mo_Open.Remove(Book)
        End Sub

        Friend Sub CloseAll()
            For Each lo_Book As Workbook In mo_Open.ToArray()
                lo_Book.Close()
            Next
        End Sub

    End Class

    ''' <summary>One open workbook.</summary>
    Public Class Workbook

        Private ReadOnly mo_Owner As Workbooks
        Private mo_Book As IWorkbook
        Private ReadOnly mo_Sheets As Sheets

        Friend Sub New(ByVal Owner As Workbooks, ByVal Book As IWorkbook)
            mo_Owner = Owner
            mo_Book = Book
            mo_Sheets = New Sheets(Me)
        End Sub

        ''' <summary>The worksheets of this workbook.</summary>
        Public ReadOnly Property Worksheets As Sheets
            Get
                Return mo_Sheets
            End Get
        End Property

        ''' <summary>Closes the workbook without saving it.</summary>
        Public Sub Close()
            If mo_Book IsNot Nothing Then
                mo_Book.Close()
                mo_Book = Nothing
            End If
            mo_Owner.Remove(Me)
        End Sub

        Friend ReadOnly Property Book As IWorkbook
            Get
                If mo_Book Is Nothing Then
                    Throw New COMException("The workbook has been closed.", &H800A01A8)
                End If
                Return mo_Book
            End Get
        End Property

    End Class

    ''' <summary>The worksheets of a workbook, indexed by name (or by 1-based position).</summary>
    Public Class Sheets

        Private ReadOnly mo_Workbook As Workbook

        Friend Sub New(ByVal Owner As Workbook)
            mo_Workbook = Owner
        End Sub

        ''' <summary>The sheet with this name (case does not matter, as in Excel) or at this position
        ''' counted from 1. A sheet that is not there throws, as Excel does.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                Dim lo_Book As IWorkbook = mo_Workbook.Book
                If TypeOf Index Is String Then
                    Dim ls_Name As String = DirectCast(Index, String)
                    For i As Integer = 0 To lo_Book.NumberOfSheets - 1
                        If String.Equals(lo_Book.GetSheetName(i), ls_Name, StringComparison.OrdinalIgnoreCase) Then
                            Return New Worksheet(mo_Workbook, lo_Book.GetSheetAt(i))
                        End If
                    Next
                ElseIf Index IsNot Nothing AndAlso IsNumber(Index) Then
                    Dim li_Position As Integer = Convert.ToInt32(Index)
                    If li_Position >= 1 AndAlso li_Position <= lo_Book.NumberOfSheets Then
                        Return New Worksheet(mo_Workbook, lo_Book.GetSheetAt(li_Position - 1))
                    End If
                End If
                Throw New COMException("Invalid index.", &H8002000B)
            End Get
        End Property

        Private Shared Function IsNumber(ByVal Value As Object) As Boolean
            Select Case Type.GetTypeCode(Value.GetType())
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32,
                     TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
            End Select
            Return False
        End Function

    End Class

    ''' <summary>One worksheet.</summary>
    Public Class Worksheet

        Private ReadOnly mo_Workbook As Workbook
        Private ReadOnly mo_Sheet As ISheet

        Friend Sub New(ByVal Owner As Workbook, ByVal Sheet As ISheet)
            mo_Workbook = Owner
            mo_Sheet = Sheet
        End Sub

        ''' <summary>All cells of the sheet; index it with (row, column), both counted from 1.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, True)
            End Get
        End Property

        Friend ReadOnly Property Sheet As ISheet
            Get
                Dim lo_Check As IWorkbook = mo_Workbook.Book ' throws once the workbook is closed
                Return mo_Sheet
            End Get
        End Property

        Friend ReadOnly Property Version As NPOI.SS.SpreadsheetVersion
            Get
                Return mo_Workbook.Book.SpreadsheetVersion
            End Get
        End Property

    End Class

    ''' <summary>A range of cells: either all cells of a sheet, or one cell.</summary>
    Public Class Range

        Private ReadOnly mo_Sheet As Worksheet
        Private ReadOnly mi_Row As Integer
        Private ReadOnly mi_Column As Integer
        Private ReadOnly mb_WholeSheet As Boolean

        Friend Sub New(ByVal Sheet As Worksheet, ByVal Row As Integer, ByVal Column As Integer, ByVal WholeSheet As Boolean)
            mo_Sheet = Sheet
            mi_Row = Row
            mi_Column = Column
            mb_WholeSheet = WholeSheet
        End Sub

        ''' <summary>The cell at (row, column) counted from 1, relative to the top-left cell of this range.</summary>
        Default Public ReadOnly Property Item(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Range
            Get
                Dim li_Row As Integer = mi_Row + RowIndex - 1
                Dim li_Column As Integer = mi_Column + ColumnIndex - 1
                Dim lo_Version As NPOI.SS.SpreadsheetVersion = mo_Sheet.Version
                If li_Row < 1 OrElse li_Column < 1 OrElse li_Row > lo_Version.MaxRows OrElse li_Column > lo_Version.MaxColumns Then
                    Throw New COMException("Exception from HRESULT: 0x800A03EC", &H800A03EC)
                End If
                Return New Range(mo_Sheet, li_Row, li_Column, False)
            End Get
        End Property

        ''' <summary>What the cell holds: Nothing when empty, else a String, Double, Date, Boolean, or
        ''' an error number as Excel gives it; a formula gives its last calculated result.</summary>
        Public ReadOnly Property Value As Object
            Get
                If mb_WholeSheet Then
                    Throw New NotSupportedException("This stand-in reads the value of one cell at a time.")
                End If
                Dim lo_Row As IRow = mo_Sheet.Sheet.GetRow(mi_Row - 1)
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
                    Case CellType.Error
                        ' Excel hands a cell error back as the number &H800A0000 + 2000 + the error code.
                        Return CInt(&H800A07D0 + CInt(lo_Cell.ErrorCellValue))
                    Case Else
                        Return Nothing
                End Select
            End Get
        End Property

    End Class

End Namespace
