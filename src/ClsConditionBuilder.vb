Imports System.Globalization

''' <summary>
''' Builds the condition part of a query. BaseQuery is set once, each Add appends one condition,
''' and GetQuery joins them with AND in the order they were added:
'''   BaseQuery empty              -> only the conditions ("a = 1 AND b LIKE '%x%'")
'''   BaseQuery without a WHERE    -> BaseQuery &amp; " WHERE " &amp; conditions
'''   BaseQuery already in a WHERE -> BaseQuery &amp; " AND " &amp; conditions
''' GROUP BY / ORDER BY are left to the caller, who appends them after GetQuery. Values are written
''' as literals: dates 'yyyy-MM-dd' (with ' HH:mm:ss' for a date-time that has a time), times
''' 'HH:mm:ss', text in quotes (the caller has already doubled its quotes), booleans 1/0 on SQL
''' Server and True/False on Access.
''' </summary>
Public Class ClsConditionBuilder

    Public Enum DataType
        NumericType = 1
        StringType = 2
        DateType = 3
        BooleanType = 4
        TimeType = 5
        DateTimeType = 6
        DateInCustomFormat = 7
        [String] = StringType
        DateTime = DateTimeType
    End Enum

    Public Enum ComparisionOperator
        Equals = 1
        NotEquals = 2
        GreaterThan = 3
        GreaterThanEquals = 4
        LesserThan = 5
        LesserThanEquals = 6
        Between = 7
        Contains = 8
        Less_Than_Equal_To = LesserThanEquals
        LessThanOrEqualTo = LesserThanEquals
    End Enum

    Private ws_BaseQuery As String = ""
    Private wo_Conditions As New List(Of String)

    ''' <summary>The SELECT the conditions are attached to; may be empty or already hold a WHERE.</summary>
    Public Property BaseQuery() As String
        Get
            Return ws_BaseQuery
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = ""
            ws_BaseQuery = Value
        End Set
    End Property

    ''' <summary>
    ''' Adds "FieldName operator value". Value2 is the upper bound of Between. IsColumn is True
    ''' for a plain column and False for an expression from ClsFieldParser (a date or time
    ''' formatted as text); both are written as given.
    ''' </summary>
    Public Sub Add(ByVal FieldName As String, ByVal CompareOperator As ComparisionOperator, ByVal ValueType As DataType, ByVal Value1 As Object, Optional ByVal Value2 As Object = Nothing, Optional ByVal IsColumn As Boolean = False)
        Dim ls_Condition As String
        Select Case CompareOperator
            Case ComparisionOperator.Between
                If Value2 Is Nothing OrElse IsDBNull(Value2) Then
                    ls_Condition = FieldName & " >= " & wf_Literal(Value1, ValueType)
                Else
                    ls_Condition = FieldName & " BETWEEN " & wf_Literal(Value1, ValueType) & " AND " & wf_Literal(Value2, ValueType)
                End If
            Case ComparisionOperator.Contains
                ls_Condition = FieldName & " LIKE '%" & wf_Text(Value1) & "%'"
            Case Else
                ls_Condition = FieldName & " " & wf_Operator(CompareOperator) & " " & wf_Literal(Value1, ValueType)
        End Select
        wo_Conditions.Add(ls_Condition)
    End Sub

    ''' <summary>BaseQuery with the conditions attached (see the class summary).</summary>
    Public Function GetQuery() As String
        Dim ls_Conditions As String = String.Join(" AND ", wo_Conditions.ToArray)
        If ls_Conditions = "" Then Return ws_BaseQuery
        If ws_BaseQuery.Trim = "" Then Return ls_Conditions
        If wf_HasOpenWhere(ws_BaseQuery) Then
            Return ws_BaseQuery & " AND " & ls_Conditions
        Else
            Return ws_BaseQuery & " WHERE " & ls_Conditions
        End If
    End Function

    Private Function wf_Operator(ByVal CompareOperator As ComparisionOperator) As String
        Select Case CompareOperator
            Case ComparisionOperator.Equals : Return "="
            Case ComparisionOperator.NotEquals : Return "<>"
            Case ComparisionOperator.GreaterThan : Return ">"
            Case ComparisionOperator.GreaterThanEquals : Return ">="
            Case ComparisionOperator.LesserThan : Return "<"
            Case ComparisionOperator.LesserThanEquals : Return "<="
            Case Else : Throw New ArgumentException("Unknown comparison operator " & CInt(CompareOperator) & ".")
        End Select
    End Function

    Private Function wf_Literal(ByVal Value As Object, ByVal ValueType As DataType) As String
        Dim ld_Value As Date
        Dim lb_TimeOnly As Boolean
        If Value Is Nothing OrElse IsDBNull(Value) Then Return "NULL"
        Select Case ValueType
            Case DataType.NumericType
                If TypeOf Value Is [Enum] Then Return Convert.ToInt64(Value).ToString(CultureInfo.InvariantCulture)
                If TypeOf Value Is String Then Return CStr(Value).Trim
                If TypeOf Value Is Boolean Then Return IIf(CBool(Value), "1", "0")
                Return Convert.ToString(Value, CultureInfo.InvariantCulture)
            Case DataType.BooleanType
                If wf_IsTrue(Value) Then
                    Return IIf(clsDataStore.wf_IsSQLServer(), "1", "True")
                Else
                    Return IIf(clsDataStore.wf_IsSQLServer(), "0", "False")
                End If
            Case DataType.DateType, DataType.DateTimeType, DataType.DateInCustomFormat, DataType.TimeType
                ld_Value = wf_ToDate(Value, lb_TimeOnly)
                If ValueType = DataType.TimeType Or lb_TimeOnly Then
                    Return "'" & ld_Value.ToString("HH:mm:ss", CultureInfo.InvariantCulture) & "'"
                ElseIf ValueType = DataType.DateType Or ld_Value.TimeOfDay = TimeSpan.Zero Then
                    Return "'" & ld_Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "'"
                Else
                    Return "'" & ld_Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'"
                End If
            Case Else
                ' Text. A Date passed as text (DataType.String with Now.Date) is written as a date.
                If TypeOf Value Is Date Then
                    ld_Value = CDate(Value)
                    If ld_Value.TimeOfDay = TimeSpan.Zero Then Return "'" & ld_Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "'"
                    Return "'" & ld_Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'"
                End If
                Return "'" & wf_Text(Value) & "'"
        End Select
    End Function

    Private Function wf_Text(ByVal Value As Object) As String
        If Value Is Nothing OrElse IsDBNull(Value) Then Return ""
        Return Convert.ToString(Value, CultureInfo.InvariantCulture)
    End Function

    Private Function wf_IsTrue(ByVal Value As Object) As Boolean
        If TypeOf Value Is String Then
            Dim ls_Value As String = CStr(Value).Trim
            If ls_Value = "1" OrElse ls_Value = "-1" Then Return True
            If ls_Value = "0" OrElse ls_Value = "" Then Return False
        End If
        Return CBool(Value)
    End Function

    ''' <summary>
    ''' A Date stays as it is. Text is read day first ("dd/MM/yyyy" from Format(..)), year first
    ''' ("yyyy/M/d" built from year and month) or as a time of day ("HH:mm:ss", a short time
    ''' string); only then by the current culture. TimeOnly tells a bare time of day.
    ''' </summary>
    Private Function wf_ToDate(ByVal Value As Object, ByRef TimeOnly As Boolean) As Date
        Dim ls_Value As String
        Dim ld_Value As Date
        Dim ls_Dates() As String = {"dd/MM/yyyy", "d/M/yyyy", "dd-MM-yyyy", "d-M-yyyy", "dd.MM.yyyy", _
                                    "yyyy/M/d", "yyyy-M-d", "yyyy/M/d H:mm", "yyyy-M-d H:mm", "yyyy/M/d H:mm:ss", "yyyy-M-d H:mm:ss", _
                                    "yyyy-M-dTH:mm:ss", "dd/MM/yyyy H:mm", "dd/MM/yyyy H:mm:ss", "d/M/yyyy H:mm:ss"}
        Dim ls_Times() As String = {"H:mm", "H:mm:ss", "h:mm tt", "h:mm:ss tt", "hh:mm tt", "hh:mm:ss tt"}
        TimeOnly = False
        If TypeOf Value Is Date Then
            ld_Value = CDate(Value)
            ' A Date holding only a time of day (e.g. CDate("10:15")) is a time.
            TimeOnly = (ld_Value.Date = Date.MinValue.Date Or ld_Value.Date = New Date(1899, 12, 30)) And ld_Value.TimeOfDay <> TimeSpan.Zero
            Return ld_Value
        End If
        ls_Value = Convert.ToString(Value, CultureInfo.InvariantCulture).Trim
        If Date.TryParseExact(ls_Value, ls_Dates, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, ld_Value) Then Return ld_Value
        If Date.TryParseExact(ls_Value, ls_Times, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.NoCurrentDateDefault, ld_Value) OrElse _
           Date.TryParseExact(ls_Value, ls_Times, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.NoCurrentDateDefault, ld_Value) Then
            TimeOnly = True
            Return ld_Value
        End If
        Return CDate(ls_Value)
    End Function

    ''' <summary>
    ''' True when the text ends inside a WHERE clause: the SELECT open at the end of the text (the
    ''' outer one, or a derived table left open with "FROM (") has a WHERE of its own at the same
    ''' bracket depth. WHEREs of closed sub-queries, text in quotes and [names] are skipped.
    ''' </summary>
    Private Function wf_HasOpenWhere(ByVal SQL As String) As Boolean
        Dim lo_HasWhere As New List(Of Boolean)
        Dim ll_Depth As Integer = 0
        Dim ll_Pos As Integer = 0
        Dim ll_End As Integer
        Dim ls_Word As String
        Dim lc_Char As Char
        lo_HasWhere.Add(False)
        While ll_Pos < SQL.Length
            lc_Char = SQL(ll_Pos)
            If lc_Char = "'"c Then
                ll_End = SQL.IndexOf("'"c, ll_Pos + 1)
                If ll_End < 0 Then Exit While
                ll_Pos = ll_End + 1
            ElseIf lc_Char = "["c Then
                ll_End = SQL.IndexOf("]"c, ll_Pos + 1)
                If ll_End < 0 Then Exit While
                ll_Pos = ll_End + 1
            ElseIf lc_Char = "("c Then
                ll_Depth += 1
                If lo_HasWhere.Count <= ll_Depth Then lo_HasWhere.Add(False)
                lo_HasWhere(ll_Depth) = False
                ll_Pos += 1
            ElseIf lc_Char = ")"c Then
                If ll_Depth > 0 Then ll_Depth -= 1
                ll_Pos += 1
            ElseIf Char.IsLetterOrDigit(lc_Char) Or lc_Char = "_"c Or lc_Char = "@"c Or lc_Char = "#"c Or lc_Char = "."c Then
                ll_End = ll_Pos
                While ll_End < SQL.Length AndAlso (Char.IsLetterOrDigit(SQL(ll_End)) Or SQL(ll_End) = "_"c Or SQL(ll_End) = "@"c Or SQL(ll_End) = "#"c Or SQL(ll_End) = "."c)
                    ll_End += 1
                End While
                ls_Word = SQL.Substring(ll_Pos, ll_End - ll_Pos).ToUpperInvariant
                If ls_Word = "SELECT" Then
                    lo_HasWhere(ll_Depth) = False
                ElseIf ls_Word = "WHERE" Then
                    lo_HasWhere(ll_Depth) = True
                End If
                ll_Pos = ll_End
            Else
                ll_Pos += 1
            End If
        End While
        Return lo_HasWhere(ll_Depth)
    End Function

End Class
