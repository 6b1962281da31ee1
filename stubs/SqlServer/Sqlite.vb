' Stand-in for Microsoft SQL Server (stubs/SqlServer): thin P/Invoke binding to the system SQLite
' library (libsqlite3), which stores and computes everything the stand-in returns.
Imports System.Runtime.InteropServices

Public Module SqliteNative
    Public Const SQLITE_OK As Integer = 0
    Public Const SQLITE_ROW As Integer = 100
    Public Const SQLITE_DONE As Integer = 101
    Public Const SQLITE_INTEGER As Integer = 1
    Public Const SQLITE_FLOAT As Integer = 2
    Public Const SQLITE_TEXT As Integer = 3
    Public Const SQLITE_NULL As Integer = 5
    Public ReadOnly SQLITE_TRANSIENT As New IntPtr(-1)

    <UnmanagedFunctionPointer(CallingConvention.Cdecl)>
    Public Delegate Sub SqlFunc(ctx As IntPtr, argc As Integer, argv As IntPtr)

    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Unicode)>
    Public Function sqlite3_open16(filename As String, ByRef db As IntPtr) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_close_v2(db As IntPtr) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_busy_timeout(db As IntPtr, ms As Integer) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_errmsg16(db As IntPtr) As IntPtr
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_prepare16_v2(db As IntPtr, sql As IntPtr, nBytes As Integer, ByRef stmt As IntPtr, ByRef tail As IntPtr) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_step(stmt As IntPtr) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_finalize(stmt As IntPtr) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_column_count(stmt As IntPtr) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_column_name16(stmt As IntPtr, i As Integer) As IntPtr
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_column_decltype16(stmt As IntPtr, i As Integer) As IntPtr
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_column_type(stmt As IntPtr, i As Integer) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_column_int64(stmt As IntPtr, i As Integer) As Long
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_column_double(stmt As IntPtr, i As Integer) As Double
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_column_text16(stmt As IntPtr, i As Integer) As IntPtr
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_column_bytes16(stmt As IntPtr, i As Integer) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_changes(db As IntPtr) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_stmt_readonly(stmt As IntPtr) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_get_autocommit(db As IntPtr) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_bind_parameter_index(stmt As IntPtr, <MarshalAs(UnmanagedType.LPStr)> name As String) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_bind_int64(stmt As IntPtr, i As Integer, v As Long) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_bind_double(stmt As IntPtr, i As Integer, v As Double) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Unicode)>
    Public Function sqlite3_bind_text16(stmt As IntPtr, i As Integer, v As String, nBytes As Integer, destructor As IntPtr) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_bind_null(stmt As IntPtr, i As Integer) As Integer
    End Function
    <UnmanagedFunctionPointer(CallingConvention.Cdecl)>
    Public Delegate Function SqlCollation(arg As IntPtr, n1 As Integer, s1 As IntPtr, n2 As Integer, s2 As IntPtr) As Integer
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Ansi)>
    Public Function sqlite3_create_collation(db As IntPtr, name As String, eTextRep As Integer, pArg As IntPtr, xCompare As SqlCollation) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Ansi)>
    Public Function sqlite3_create_function_v2(db As IntPtr, name As String, nArg As Integer, eTextRep As Integer, pApp As IntPtr,
                                               xFunc As SqlFunc, xStep As IntPtr, xFinal As IntPtr, xDestroy As IntPtr) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_value_type(v As IntPtr) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_value_int64(v As IntPtr) As Long
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_value_double(v As IntPtr) As Double
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_value_text16(v As IntPtr) As IntPtr
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Function sqlite3_value_bytes16(v As IntPtr) As Integer
    End Function
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Sub sqlite3_result_int64(ctx As IntPtr, v As Long)
    End Sub
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Sub sqlite3_result_double(ctx As IntPtr, v As Double)
    End Sub
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Unicode)>
    Public Sub sqlite3_result_text16(ctx As IntPtr, v As String, nBytes As Integer, destructor As IntPtr)
    End Sub
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl)>
    Public Sub sqlite3_result_null(ctx As IntPtr)
    End Sub
    <DllImport("sqlite3", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Unicode)>
    Public Sub sqlite3_result_error16(ctx As IntPtr, msg As String, nBytes As Integer)
    End Sub
End Module

''' <summary>One SQLite database connection; runs one SQL text (possibly several statements).</summary>
Public Class SqliteDb
    Implements IDisposable
    Public Handle As IntPtr

    Public Sub New(path As String)
        If sqlite3_open16(path, Handle) <> SQLITE_OK Then
            Dim msg = LastError()
            sqlite3_close_v2(Handle)
            Throw New SqlStandInException("Cannot open database file " & path & ": " & msg)
        End If
        ' A locked file is waited on for at most 15 seconds, and then the statement fails with
        ' SQLite's busy error; SQL Server by default waits on a lock with no limit (LOCK_TIMEOUT
        ' -1).
        sqlite3_busy_timeout(Handle, 15000)
        TSqlFunctions.Register(Handle)
    End Sub

    Public Function LastError() As String
        Return Marshal.PtrToStringUni(sqlite3_errmsg16(Handle))
    End Function

    Public ReadOnly Property InTransaction As Boolean
        Get
            Return sqlite3_get_autocommit(Handle) = 0
        End Get
    End Property

    ''' <summary>Runs every statement of sql; returns one result per statement.</summary>
    Public Function Run(sql As String, params As Dictionary(Of String, Object)) As List(Of StatementResult)
        Dim results As New List(Of StatementResult)
        Dim buf As IntPtr = Marshal.StringToHGlobalUni(sql)
        Try
            Dim pos As IntPtr = buf
            Dim endPos As Long = buf.ToInt64() + sql.Length * 2
            Do While pos.ToInt64() < endPos
                Dim stmt As IntPtr, tail As IntPtr
                Dim rc = sqlite3_prepare16_v2(Handle, pos, CInt(endPos - pos.ToInt64()), stmt, tail)
                If rc <> SQLITE_OK Then Throw New SqlStandInException(LastError())
                If stmt = IntPtr.Zero Then Exit Do ' only blanks/comments left
                Try
                    results.Add(RunStatement(stmt, params))
                Finally
                    sqlite3_finalize(stmt)
                End Try
                If tail = IntPtr.Zero OrElse tail.ToInt64() <= pos.ToInt64() Then Exit Do
                pos = tail
            Loop
        Finally
            Marshal.FreeHGlobal(buf)
        End Try
        Return results
    End Function

    Private Function RunStatement(stmt As IntPtr, params As Dictionary(Of String, Object)) As StatementResult
        If params IsNot Nothing Then
            For Each kv In params
                Dim idx = sqlite3_bind_parameter_index(stmt, kv.Key)
                ' A name the statement does not use is skipped. A parameter the statement uses but
                ' params lacks stays NULL, unlike SQL Server, which rejects an undeclared
                ' @variable.
                If idx = 0 Then Continue For
                Dim v = kv.Value
                If v Is Nothing OrElse TypeOf v Is DBNull Then
                    sqlite3_bind_null(stmt, idx)
                ElseIf TypeOf v Is Long Then
                    sqlite3_bind_int64(stmt, idx, CLng(v))
                ElseIf TypeOf v Is Double Then
                    sqlite3_bind_double(stmt, idx, CDbl(v))
                Else
                    ' Any value that is not a Long or a Double is bound as the text CStr gives. An
                    ' Integer, Decimal, Boolean or Date therefore reaches SQLite as text, a Date
                    ' in the current culture's format, whereas SQL Server keeps each parameter's
                    ' own type.
                    Dim s = CStr(v)
                    sqlite3_bind_text16(stmt, idx, s, s.Length * 2, SQLITE_TRANSIENT)
                End If
            Next
        End If
        Dim r As New StatementResult
        Dim n = sqlite3_column_count(stmt)
        r.IsQuery = n > 0
        For i = 0 To n - 1
            r.Names.Add(Marshal.PtrToStringUni(sqlite3_column_name16(stmt, i)))
            Dim dt = sqlite3_column_decltype16(stmt, i)
            r.DeclTypes.Add(If(dt = IntPtr.Zero, "", Marshal.PtrToStringUni(dt)))
        Next
        Do
            Dim rc = sqlite3_step(stmt)
            If rc = SQLITE_DONE Then Exit Do
            If rc <> SQLITE_ROW Then Throw New SqlStandInException(LastError())
            Dim row(n - 1) As Object
            For i = 0 To n - 1
                Select Case sqlite3_column_type(stmt, i)
                    Case SQLITE_INTEGER : row(i) = sqlite3_column_int64(stmt, i)
                    Case SQLITE_FLOAT : row(i) = sqlite3_column_double(stmt, i)
                    Case SQLITE_TEXT
                        row(i) = Marshal.PtrToStringUni(sqlite3_column_text16(stmt, i), sqlite3_column_bytes16(stmt, i) \ 2)
                    Case Else : row(i) = DBNull.Value
                End Select
            Next
            r.Rows.Add(row)
        Loop
        r.Changes = If(sqlite3_stmt_readonly(stmt) <> 0, -1, sqlite3_changes(Handle))
        Return r
    End Function

    ''' <summary>Runs sql and returns the first column of every row.</summary>
    Public Function Column(sql As String) As List(Of Object)
        Dim list As New List(Of Object)
        For Each r In Run(sql, Nothing)
            For Each row In r.Rows
                list.Add(row(0))
            Next
        Next
        Return list
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Handle <> IntPtr.Zero Then sqlite3_close_v2(Handle)
        Handle = IntPtr.Zero
    End Sub
End Class

Public Class StatementResult
    Public IsQuery As Boolean
    Public Names As New List(Of String)
    Public DeclTypes As New List(Of String)
    Public Rows As New List(Of Object())
    Public Changes As Integer = -1
End Class

Public Class SqlStandInException
    Inherits Exception
    Public Sub New(msg As String)
        MyBase.New(msg)
    End Sub
End Class
