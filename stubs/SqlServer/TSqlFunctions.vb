' Stand-in for Microsoft SQL Server (stubs/SqlServer): the T-SQL built-in functions SQLite lacks
' (CONVERT/CAST with the date styles EQMS asks for, DATENAME, DATEPART, DATEADD, DATEDIFF, + on strings),
' registered on every SQLite connection. Dates are held as text 'yyyy-MM-dd HH:mm:ss'.
Imports System.Globalization
Imports System.Runtime.InteropServices

''' <summary>
''' Imitates the T-SQL built-ins that SQLite lacks by registering them as SQLite functions, plus a
''' NOCASE collation, on a connection handle. Each function reads its SQLite arguments into Long,
''' Double, String or Nothing, works on them in .NET and writes one result back, and any exception
''' it throws becomes the SQL error text. Dates travel as 'yyyy-MM-dd HH:mm:ss' strings, read by
''' ParseDate and written by FormatStyle or IsoFormat.
''' </summary>
Public Module TSqlFunctions
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly Keep As New List(Of SqlFunc)
    Public Const IsoFormat As String = "yyyy-MM-dd HH:mm:ss"

    Public Sub Register(db As IntPtr)
        Add(db, "tsql_add", 2, AddressOf FnAdd)
        Add(db, "tsql_convert", 2, AddressOf FnConvert)
        Add(db, "tsql_convert", 3, AddressOf FnConvert)
        Add(db, "tsql_dt", 1, AddressOf FnDt)
        Add(db, "tsql_datename", 2, AddressOf FnDateName)
        Add(db, "tsql_datepart", 2, AddressOf FnDatePart)
        Add(db, "tsql_dateadd", 3, AddressOf FnDateAdd)
        Add(db, "tsql_datediff", 3, AddressOf FnDateDiff)
        ' SQL Server's default collation ignores case and trailing blanks ('bob' = 'bob '): the
        ' NOCASE text columns compare the same way (UTF-16LE, the encoding sqlite3_open16 creates).
        sqlite3_create_collation(db, "NOCASE", 2, IntPtr.Zero, NoCase)
    End Sub

    Private ReadOnly NoCase As SqlCollation = AddressOf CompareNoCase

    Private Function CompareNoCase(arg As IntPtr, n1 As Integer, s1 As IntPtr, n2 As Integer, s2 As IntPtr) As Integer
        Dim a = If(n1 = 0, "", Marshal.PtrToStringUni(s1, n1 \ 2)).TrimEnd(" "c).ToLowerInvariant()
        Dim b = If(n2 = 0, "", Marshal.PtrToStringUni(s2, n2 \ 2)).TrimEnd(" "c).ToLowerInvariant()
        Return String.CompareOrdinal(a, b)
    End Function

    Private Sub Add(db As IntPtr, name As String, n As Integer, f As Action(Of Object(), IntPtr))
        Dim d As SqlFunc = Sub(ctx As IntPtr, argc As Integer, argv As IntPtr)
                               Try
                                   Dim args(argc - 1) As Object
                                   For i = 0 To argc - 1
                                       args(i) = ReadValue(Marshal.ReadIntPtr(argv, i * IntPtr.Size))
                                   Next
                                   f(args, ctx)
                               Catch ex As Exception
                                   sqlite3_result_error16(ctx, ex.Message, -1)
                               End Try
                           End Sub
        SyncLock Keep
            Keep.Add(d)
        End SyncLock
        sqlite3_create_function_v2(db, name, n, 1, IntPtr.Zero, d, IntPtr.Zero, IntPtr.Zero, IntPtr.Zero)
    End Sub

    Private Function ReadValue(v As IntPtr) As Object
        Select Case sqlite3_value_type(v)
            Case SQLITE_INTEGER : Return sqlite3_value_int64(v)
            Case SQLITE_FLOAT : Return sqlite3_value_double(v)
            Case SQLITE_NULL : Return Nothing
            Case Else : Return Marshal.PtrToStringUni(sqlite3_value_text16(v), sqlite3_value_bytes16(v) \ 2)
        End Select
    End Function

    Private Sub Result(ctx As IntPtr, v As Object)
        If v Is Nothing Then
            sqlite3_result_null(ctx)
        ElseIf TypeOf v Is Long OrElse TypeOf v Is Integer Then
            sqlite3_result_int64(ctx, CLng(v))
        ElseIf TypeOf v Is Double Then
            sqlite3_result_double(ctx, CDbl(v))
        Else
            Dim s = CStr(v)
            sqlite3_result_text16(ctx, s, s.Length * 2, SQLITE_TRANSIENT)
        End If
    End Sub

    ' ---- text <-> values ----

    Public Function NumText(v As Object) As String
        If TypeOf v Is Double Then Return CDbl(v).ToString("0.###############", Inv)
        Return Convert.ToString(v, Inv)
    End Function

    Private Function TryNumber(s As String, ByRef d As Double) As Boolean
        Return Double.TryParse(s.Trim(), NumberStyles.Float, Inv, d)
    End Function

    Private ReadOnly DateFormats As String() = {
        "yyyy-M-d", "yyyy/M/d", "yyyy.M.d", "yyyyMMdd",
        "yyyy-M-d H:m", "yyyy-M-d H:m:s", "yyyy-M-d H:m:s.FFFFFFF", "yyyy-M-dTH:m:s", "yyyy-M-dTH:m:s.FFFFFFF",
        "yyyy/M/d H:m", "yyyy/M/d H:m:s", "yyyy/M/d H:m:s.FFFFFFF", "yyyy.M.d H:m", "yyyy.M.d H:m:s",
        "yyyy-M-d h:m tt", "yyyy-M-d h:m:s tt", "yyyy/M/d h:m tt", "yyyy/M/d h:m:s tt", "yyyyMMdd H:m:s",
        "M/d/yyyy", "M/d/yyyy H:m", "M/d/yyyy H:m:s", "M/d/yyyy h:m tt", "M/d/yyyy h:m:s tt",
        "d/M/yyyy", "d/M/yyyy H:m", "d/M/yyyy H:m:s", "d/M/yyyy h:m:s tt",
        "d-M-yyyy", "d.M.yyyy", "d-MMM-yyyy", "d MMM yyyy", "MMM d yyyy", "MMM d yyyy h:mmtt", "MMM d, yyyy"}
    Private ReadOnly TimeFormats As String() = {"H:m", "H:m:s", "H:m:s.FFFFFFF", "h:m tt", "h:m:s tt", "h:mmtt", "htt"}

    ''' <summary>Reads a date/time text as SQL Server would (us_english); time alone gets 1900-01-01.</summary>
    Public Function ParseDate(v As Object, ByRef d As DateTime) As Boolean
        If v Is Nothing Then Return False
        If TypeOf v Is DateTime Then d = CDate(v) : Return True
        If TypeOf v Is Long OrElse TypeOf v Is Double Then
            d = New DateTime(1900, 1, 1).AddDays(CDbl(v)) : Return True
        End If
        Dim s = System.Text.RegularExpressions.Regex.Replace(CStr(v).Trim(), "\s+", " ")
        If s = "" Then d = New DateTime(1900, 1, 1) : Return True
        If DateTime.TryParseExact(s, DateFormats, Inv, DateTimeStyles.AllowWhiteSpaces, d) Then Return True
        Dim t As DateTime
        If DateTime.TryParseExact(s, TimeFormats, Inv, DateTimeStyles.NoCurrentDateDefault, t) Then
            d = New DateTime(1900, 1, 1).Add(t.TimeOfDay) : Return True
        End If
        Return False
    End Function

    Public Function DateArg(v As Object) As DateTime
        Dim d As DateTime
        If Not ParseDate(v, d) Then Throw New Exception("Conversion failed when converting date and/or time from character string.")
        Return d
    End Function

    Public Function FormatStyle(d As DateTime, style As Integer) As String
        Select Case style
            Case 3 : Return d.ToString("dd/MM/yy", Inv)
            Case 103 : Return d.ToString("dd/MM/yyyy", Inv)
            Case 106 : Return d.ToString("dd MMM yyyy", Inv)
            Case 108 : Return d.ToString("HH:mm:ss", Inv)
            Case 111 : Return d.ToString("yyyy/MM/dd", Inv)
            ' Every style number not listed above, such as 101 or 120, gets this style-100 layout
            ' here, where SQL Server gives each style its own layout and rejects unknown ones.
            Case Else ' 0/100: mon dd yyyy hh:miAM
                Return d.ToString("MMM", Inv) & " " & d.Day.ToString().PadLeft(2) & " " & d.Year & " " &
                       (((d.Hour + 11) Mod 12) + 1).ToString().PadLeft(2) & ":" & d.ToString("mm", Inv) & If(d.Hour < 12, "AM", "PM")
        End Select
    End Function

    ' ---- functions ----

    ''' <summary>a + b: numbers add, otherwise (a string on either side) the texts are joined.</summary>
    Private Sub FnAdd(a As Object(), ctx As IntPtr)
        Dim x = a(0), y = a(1)
        If x Is Nothing OrElse y Is Nothing Then Result(ctx, Nothing) : Return
        Dim xs = TypeOf x Is String, ys = TypeOf y Is String
        If xs AndAlso ys Then Result(ctx, CStr(x) & CStr(y)) : Return
        If Not xs AndAlso Not ys Then
            If TypeOf x Is Long AndAlso TypeOf y Is Long Then Result(ctx, CLng(x) + CLng(y)) Else Result(ctx, CDbl(x) + CDbl(y))
            Return
        End If
        ' number + string: SQL Server converts the string to the number's type
        Dim d As Double
        Dim s = CStr(If(xs, x, y))
        If TryNumber(s, d) Then
            Dim n = If(xs, y, x)
            ' A numeric string that has a decimal point, such as 5 + '1.5', gives 6.5 here, where
            ' SQL Server raises a conversion error because it converts '1.5' to int.
            If TypeOf n Is Long AndAlso d = Math.Floor(d) AndAlso Not s.Contains(".") Then Result(ctx, CLng(n) + CLng(d)) Else Result(ctx, CDbl(n) + d)
        Else
            ' A string that is not a number is joined as text here, so 1 + 'abc' gives '1abc',
            ' where SQL Server raises a conversion error.
            Result(ctx, NumText(x) & NumText(y))
        End If
    End Sub

    ''' <summary>tsql_convert('type', value[, style]) - CONVERT and CAST to the text and number types EQMS uses.</summary>
    Private Sub FnConvert(a As Object(), ctx As IntPtr)
        Dim t = CStr(a(0)).ToLowerInvariant().Replace(" ", "")
        Dim v = a(1)
        If v Is Nothing Then Result(ctx, Nothing) : Return
        Dim style As Integer = If(a.Length > 2 AndAlso a(2) IsNot Nothing, CInt(a(2)), -1)
        Dim baseType = t, size As Integer = -1
        Dim p = t.IndexOf("("c)
        If p > 0 Then
            baseType = t.Substring(0, p)
            Dim inner = t.Substring(p + 1).TrimEnd(")"c).Split(","c)(0)
            If inner <> "max" Then size = CInt(inner)
        End If
        Select Case baseType
            Case "varchar", "nvarchar", "char", "nchar", "text", "ntext"
                Dim s As String
                Dim d As DateTime
                If TypeOf v Is String Then
                    s = CStr(v)
                    If style >= 0 AndAlso LooksLikeDate(s) AndAlso ParseDate(s, d) Then s = FormatStyle(d, style)
                Else
                    s = NumText(v)
                End If
                If size < 0 AndAlso (baseType = "varchar" OrElse baseType = "nvarchar" OrElse baseType = "char" OrElse baseType = "nchar") Then size = 30
                If size > 0 AndAlso s.Length > size Then s = s.Substring(0, size)
                Result(ctx, s)
            Case "int", "integer", "bigint", "smallint", "tinyint"
                Dim d As Double
                If TypeOf v Is String Then
                    ' TryNumber accepts decimals, so CONVERT(int, '1.9') gives 1 here, where SQL
                    ' Server fails to convert the string.
                    If Not TryNumber(CStr(v), d) Then Throw New Exception("Conversion failed when converting the varchar value '" & CStr(v) & "' to data type int.")
                Else
                    d = CDbl(v)
                End If
                ' Values outside the target type's range come back as 64-bit integers here; SQL
                ' Server raises an arithmetic overflow for int, smallint and tinyint.
                Result(ctx, CLng(Math.Truncate(d)))
            ' Any unrecognised type name falls into this branch and is treated as a float here,
            ' where SQL Server rejects a type it does not define.
            Case Else ' float, real, decimal, numeric, money
                Dim d As Double
                If TypeOf v Is String Then
                    If Not TryNumber(CStr(v), d) Then Throw New Exception("Error converting data type varchar to " & baseType & ".")
                Else
                    d = CDbl(v)
                End If
                If baseType = "decimal" OrElse baseType = "numeric" Then
                    Dim parts = t.Substring(Math.Max(p, 0)).Trim("("c, ")"c).Split(","c)
                    Dim scale = If(p > 0 AndAlso parts.Length > 1, CInt(parts(1)), 0)
                    d = Math.Round(d, scale, MidpointRounding.AwayFromZero)
                    If scale = 0 Then Result(ctx, CLng(d)) : Return
                End If
                Result(ctx, d)
        End Select
    End Sub

    Private Function LooksLikeDate(s As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(s.Trim(), "^(\d{4}[-/.]\d{1,2}[-/.]\d{1,2}|\d{1,2}:\d{2})")
    End Function

    ''' <summary>Normalises a value written to a DATETIME column to 'yyyy-MM-dd HH:mm:ss'.</summary>
    Private Sub FnDt(a As Object(), ctx As IntPtr)
        If a(0) Is Nothing Then Result(ctx, Nothing) : Return
        Result(ctx, DateArg(a(0)).ToString(IsoFormat, Inv))
    End Sub

    Private Function PartName(p As Object) As String
        ' Only these parts are known here; quarter, dayofyear, weekday and millisecond raise the
        ' not-recognised error, while SQL Server accepts them.
        Select Case CStr(p).ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return "year"
            Case "month", "mm", "m" : Return "month"
            Case "day", "dd", "d" : Return "day"
            Case "week", "wk", "ww" : Return "week"
            Case "hour", "hh" : Return "hour"
            Case "minute", "mi", "n" : Return "minute"
            Case "second", "ss", "s" : Return "second"
            Case Else : Throw New Exception("'" & CStr(p) & "' is not a recognized datepart option.")
        End Select
    End Function

    Private Function Part(p As String, d As DateTime) As Long
        Select Case p
            Case "year" : Return d.Year
            Case "month" : Return d.Month
            Case "day" : Return d.Day
            Case "week" : Return (d.DayOfYear + CInt(New DateTime(d.Year, 1, 1).DayOfWeek) - 1) \ 7 + 1
            Case "hour" : Return d.Hour
            Case "minute" : Return d.Minute
            Case Else : Return d.Second
        End Select
    End Function

    Private Sub FnDateName(a As Object(), ctx As IntPtr)
        If a(1) Is Nothing Then Result(ctx, Nothing) : Return
        Dim p = PartName(a(0)), d = DateArg(a(1))
        If p = "month" Then
            Result(ctx, d.ToString("MMMM", Inv))
        Else
            Result(ctx, Part(p, d).ToString())
        End If
    End Sub

    Private Sub FnDatePart(a As Object(), ctx As IntPtr)
        If a(1) Is Nothing Then Result(ctx, Nothing) : Return
        Result(ctx, Part(PartName(a(0)), DateArg(a(1))))
    End Sub

    Private Sub FnDateAdd(a As Object(), ctx As IntPtr)
        If a(1) Is Nothing OrElse a(2) Is Nothing Then Result(ctx, Nothing) : Return
        Dim d = DateArg(a(2)), n = CInt(Math.Truncate(CDbl(If(TypeOf a(1) Is String, Double.Parse(CStr(a(1)), Inv), a(1)))))
        Select Case PartName(a(0))
            Case "year" : d = d.AddYears(n)
            Case "month" : d = d.AddMonths(n)
            Case "week" : d = d.AddDays(7 * n)
            Case "hour" : d = d.AddHours(n)
            Case "minute" : d = d.AddMinutes(n)
            Case "second" : d = d.AddSeconds(n)
            Case Else : d = d.AddDays(n)
        End Select
        Result(ctx, d.ToString(IsoFormat, Inv))
    End Sub

    Private Sub FnDateDiff(a As Object(), ctx As IntPtr)
        If a(1) Is Nothing OrElse a(2) Is Nothing Then Result(ctx, Nothing) : Return
        Dim x = DateArg(a(1)), y = DateArg(a(2))
        Dim r As Long
        Select Case PartName(a(0))
            Case "year" : r = y.Year - x.Year
            Case "month" : r = (y.Year - x.Year) * 12 + y.Month - x.Month
            Case "week" : r = CLng((y.Date.AddDays(-CInt(y.DayOfWeek)) - x.Date.AddDays(-CInt(x.DayOfWeek))).TotalDays) \ 7
            Case "hour" : r = CLng(Math.Floor((Trunc(y, 3600) - Trunc(x, 3600)).TotalHours))
            Case "minute" : r = CLng(Math.Floor((Trunc(y, 60) - Trunc(x, 60)).TotalMinutes))
            Case "second" : r = CLng(Math.Floor((Trunc(y, 1) - Trunc(x, 1)).TotalSeconds))
            Case Else : r = CLng((y.Date - x.Date).TotalDays)
        End Select
        Result(ctx, r)
    End Sub

    Private Function Trunc(d As DateTime, seconds As Integer) As DateTime
        Return New DateTime(d.Ticks - d.Ticks Mod (TimeSpan.TicksPerSecond * seconds))
    End Function
End Module
