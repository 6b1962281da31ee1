' Stand-in for Microsoft SQL Server (stubs/SqlServer): splits a T-SQL batch into statements and
' rewrites the T-SQL that EQMS sends into SQLite SQL (functions, TOP, + on strings, DDL types, ...).
Imports System.Text.RegularExpressions

Public Class Node
    Public Kind As Char      ' w word, q quoted name, s string, n number, v @variable, o operator, g (group)
    Public Text As String
    Public Items As List(Of Node) ' for groups
    Public Sub New(kind As Char, text As String)
        Me.Kind = kind : Me.Text = text
    End Sub
    Public Function IsWord(ParamArray words As String()) As Boolean
        If Kind <> "w"c Then Return False
        For Each w In words
            If String.Equals(Text, w, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function
    Public Function IsOp(op As String) As Boolean
        Return Kind = "o"c AndAlso Text = op
    End Function
    Public Shared Function Group(items As List(Of Node)) As Node
        Dim g As New Node("g"c, "") : g.Items = items : Return g
    End Function
End Class

Public Module Translator
    Private ReadOnly Keywords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "ON", "AS", "WHEN", "THEN", "ELSE", "END", "CASE", "BY", "SET",
        "VALUES", "IS", "IN", "LIKE", "BETWEEN", "UNION", "ALL", "DISTINCT", "JOIN", "LEFT", "RIGHT", "INNER", "OUTER",
        "FULL", "CROSS", "HAVING", "ORDER", "GROUP", "INTO", "INSERT", "UPDATE", "DELETE", "EXCEPT", "INTERSECT",
        "ASC", "DESC", "NULL", "TOP", "EXISTS", "ESCAPE", "DEFAULT", "LIMIT", "CREATE", "TABLE"}

    ' ---------- tokenizer ----------
    Public Function Tokenize(sql As String) As List(Of Node)
        Dim list As New List(Of Node)
        Dim i = 0, n = sql.Length
        While i < n
            Dim c = sql(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                While i < n AndAlso sql(i) <> vbLf : i += 1 : End While
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                Dim sb As New StringBuilder
                i += 1
                While i < n
                    If sql(i) = "'"c Then
                        If i + 1 < n AndAlso sql(i + 1) = "'"c Then sb.Append("'"c) : i += 2 : Continue While
                        Exit While
                    End If
                    sb.Append(sql(i)) : i += 1
                End While
                If i >= n Then Throw New SqlStandInException("Unclosed quotation mark after the character string '" & sb.ToString() & "'.")
                i += 1
                list.Add(New Node("s"c, sb.ToString()))
            ElseIf c = "["c OrElse c = """"c Then
                Dim close = If(c = "["c, "]"c, """"c)
                ' A bracketed name ends at the first ] found; SQL Server reads ]] inside brackets
                ' as one literal ], which this stub does not.
                Dim e = sql.IndexOf(close, i + 1)
                If e < 0 Then Throw New SqlStandInException("Unclosed quoted identifier near '" & sql.Substring(i) & "'.")
                list.Add(New Node("q"c, sql.Substring(i + 1, e - i - 1)))
                i = e + 1
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                Dim s = i
                While i < n AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c) : i += 1 : End While
                list.Add(New Node("n"c, sql.Substring(s, i - s)))
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c Then
                Dim s = i
                i += 1
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "@"c) : i += 1 : End While
                Dim w = sql.Substring(s, i - s)
                list.Add(New Node(If(c = "@"c, "v"c, "w"c), w))
            Else
                Dim two = If(i + 1 < n, sql.Substring(i, 2), "")
                If two = "<=" OrElse two = ">=" OrElse two = "<>" Then
                    list.Add(New Node("o"c, two)) : i += 2
                Else
                    list.Add(New Node("o"c, c.ToString())) : i += 1
                End If
            End If
        End While
        Return list
    End Function

    ' ---------- statements ----------
    ''' <summary>Splits a batch into statements (T-SQL needs no semicolons between them).</summary>
    Public Function SplitStatements(tokens As List(Of Node)) As List(Of List(Of Node))
        Dim result As New List(Of List(Of Node))
        Dim cur As New List(Of Node)
        Dim depth = 0
        For Each t In tokens
            If t.IsOp("(") Then depth += 1
            If t.IsOp(")") Then depth -= 1
            If depth = 0 AndAlso t.IsOp(";") Then
                If cur.Count > 0 Then result.Add(cur)
                cur = New List(Of Node) : Continue For
            End If
            If depth = 0 AndAlso cur.Count > 0 AndAlso StartsStatement(t, cur) Then
                result.Add(cur) : cur = New List(Of Node)
            End If
            cur.Add(t)
        Next
        If cur.Count > 0 Then result.Add(cur)
        Return result
    End Function

    Private Function StartsStatement(t As Node, cur As List(Of Node)) As Boolean
        If t.Kind <> "w"c Then Return False
        Dim prev = cur(cur.Count - 1)
        Dim first = cur(0)
        Select Case t.Text.ToUpperInvariant()
            Case "SELECT"
                If prev.IsWord("UNION", "ALL") Then Return False
                Return Not (first.IsWord("INSERT") AndAlso Not cur.Exists(Function(x) x.IsWord("VALUES", "SELECT")))
            Case "INSERT", "UPDATE", "DELETE"
                Return True
            Case "SET"
                Return Not first.IsWord("UPDATE")
            Case "CREATE", "DROP", "BACKUP", "RESTORE"
                Return True
        End Select
        Return False
    End Function

    ''' <summary>Builds the group tree: "(" ... ")" become one group node.</summary>
    Public Function Nest(tokens As List(Of Node)) As List(Of Node)
        Dim stack As New Stack(Of List(Of Node))
        Dim cur As New List(Of Node)
        For Each t In tokens
            If t.IsOp("(") Then
                stack.Push(cur) : cur = New List(Of Node)
            ElseIf t.IsOp(")") Then
                If stack.Count = 0 Then Throw New SqlStandInException("Incorrect syntax near ')'.")
                Dim g = Node.Group(cur)
                cur = stack.Pop() : cur.Add(g)
            Else
                cur.Add(t)
            End If
        Next
        If stack.Count > 0 Then Throw New SqlStandInException("Incorrect syntax: missing ')'.")
        Return cur
    End Function

    Public Function Render(nodes As List(Of Node)) As String
        Dim sb As New StringBuilder
        RenderTo(nodes, sb)
        Return sb.ToString().Trim()
    End Function

    Private Sub RenderTo(nodes As List(Of Node), sb As StringBuilder)
        For i = 0 To nodes.Count - 1
            Dim t = nodes(i)
            Dim noSpace = i > 0 AndAlso (t.Kind = "g"c AndAlso nodes(i - 1).Kind = "w"c AndAlso Not Keywords.Contains(nodes(i - 1).Text) OrElse t.IsOp(".") OrElse nodes(i - 1).IsOp(".") OrElse t.IsOp(","))
            If i > 0 AndAlso Not noSpace Then sb.Append(" "c)
            Select Case t.Kind
                Case "g"c
                    sb.Append("(") : RenderTo(t.Items, sb) : sb.Append(")")
                Case "s"c : sb.Append("'").Append(t.Text.Replace("'", "''")).Append("'")
                Case "q"c : sb.Append("""").Append(t.Text.Replace("""", """""")).Append("""")
                Case Else : sb.Append(t.Text)
            End Select
        Next
    End Sub

    ''' <summary>Splits the items of a group on top-level commas.</summary>
    Public Function Args(g As Node) As List(Of List(Of Node))
        Dim list As New List(Of List(Of Node))
        Dim cur As New List(Of Node)
        For Each t In g.Items
            If t.IsOp(",") Then list.Add(cur) : cur = New List(Of Node) Else cur.Add(t)
        Next
        If cur.Count > 0 OrElse list.Count > 0 Then list.Add(cur)
        Return list
    End Function

    Private Function JoinArgs(args As List(Of List(Of Node))) As List(Of Node)
        Dim r As New List(Of Node)
        For i = 0 To args.Count - 1
            If i > 0 Then r.Add(New Node("o"c, ","))
            r.AddRange(args(i))
        Next
        Return r
    End Function

    Private Function Lit(s As String) As Node
        Return New Node("s"c, s)
    End Function

    Private Function Call1(name As String, args As List(Of List(Of Node))) As List(Of Node)
        Return New List(Of Node) From {New Node("w"c, name), Node.Group(JoinArgs(args))}
    End Function

    ' ---------- expression rewriting ----------
    ''' <summary>Rewrites one DML statement (already nested) in place; dateColumns are the DATETIME columns.</summary>
    Public Sub RewriteExpr(nodes As List(Of Node), dateColumns As HashSet(Of String))
        ' inner groups first
        For Each t In nodes
            If t.Kind = "g"c Then RewriteExpr(t.Items, dateColumns)
        Next
        Dim i = 0
        While i < nodes.Count
            Dim t = nodes(i)
            Dim nxt = If(i + 1 < nodes.Count, nodes(i + 1), Nothing)
            Dim isCall = t.Kind = "w"c AndAlso nxt IsNot Nothing AndAlso nxt.Kind = "g"c
            If t.Kind = "v"c AndAlso t.Text.Equals("@@IDENTITY", StringComparison.OrdinalIgnoreCase) Then
                nodes(i) = New Node("w"c, "last_insert_rowid") : nodes.Insert(i + 1, Node.Group(New List(Of Node)))
            End If
            If isCall Then
                Dim a = Args(nxt)
                Dim repl As List(Of Node) = Nothing
                Select Case t.Text.ToUpperInvariant()
                    ' SQL Server's ISNULL returns the type of its first argument, so a longer
                    ' replacement can be cut; SQLite's IFNULL returns whichever value it picks
                    ' unchanged.
                    Case "ISNULL" : t.Text = "IFNULL"
                    Case "SUBSTRING" : t.Text = "substr"
                    Case "GETDATE"
                        ' SQLite's datetime('now','localtime') gives text to whole seconds,
                        ' whereas SQL Server's GETDATE returns a datetime with fractions of a
                        ' second.
                        repl = Call1("datetime", New List(Of List(Of Node)) From {New List(Of Node) From {Lit("now")}, New List(Of Node) From {Lit("localtime")}})
                    Case "CONVERT"
                        If a.Count >= 2 Then
                            Dim typeText = Render(a(0))
                            a(0) = New List(Of Node) From {Lit(typeText)}
                            repl = Call1("tsql_convert", a)
                        End If
                    Case "CAST"
                        Dim k = nxt.Items.FindLastIndex(Function(x) x.IsWord("AS"))
                        If k > 0 Then
                            Dim expr = nxt.Items.GetRange(0, k)
                            Dim typeText = Render(nxt.Items.GetRange(k + 1, nxt.Items.Count - k - 1))
                            repl = Call1("tsql_convert", New List(Of List(Of Node)) From {New List(Of Node) From {Lit(typeText)}, expr})
                        End If
                    Case "DATENAME", "DATEPART", "DATEADD", "DATEDIFF"
                        If a.Count >= 2 Then
                            If a(0).Count = 1 AndAlso a(0)(0).Kind = "w"c Then a(0)(0) = Lit(a(0)(0).Text)
                            repl = Call1("tsql_" & t.Text.ToLowerInvariant(), a)
                        End If
                    Case "YEAR", "MONTH"
                        If a.Count = 1 Then
                            a.Insert(0, New List(Of Node) From {Lit(t.Text.ToLowerInvariant())})
                            repl = Call1("tsql_datepart", a)
                        End If
                End Select
                If repl IsNot Nothing Then
                    nodes.RemoveRange(i, 2)
                    nodes.InsertRange(i, repl)
                End If
                i += 1 : Continue While
            End If
            If t.Kind = "s"c Then NormaliseDateLiteral(nodes, i, dateColumns)
            i += 1
        End While
        UnionNumbers(nodes)
        RewriteTop(nodes)
        RewritePlus(nodes)
    End Sub

    Private ReadOnly Digits As New Regex("^-?\d+$")

    ''' <summary>In a UNION, a digits-only string in a select list ('0' beside an INT column) takes
    ''' the number type, as SQL Server converts it; so it sorts and compares as a number.</summary>
    Private Sub UnionNumbers(nodes As List(Of Node))
        If Not nodes.Exists(Function(x) x.IsWord("UNION")) Then Return
        Dim inList = False, start = False
        For i = 0 To nodes.Count - 1
            Dim t = nodes(i)
            If t.IsWord("SELECT") Then inList = True : start = True : Continue For
            If t.IsWord("FROM", "UNION") Then inList = False
            If Not inList OrElse (start AndAlso t.IsWord("DISTINCT", "ALL")) Then Continue For
            If t.IsOp(",") Then start = True : Continue For
            If start AndAlso t.Kind = "s"c AndAlso Digits.IsMatch(t.Text) AndAlso (i + 1 = nodes.Count OrElse nodes(i + 1).IsOp(",") OrElse nodes(i + 1).IsWord("FROM", "AS", "UNION")) Then t.Kind = "n"c
            start = False
        Next
    End Sub

    Private ReadOnly DateLiteral As New Regex("^\s*\d{4}[-/.]\d{1,2}[-/.]\d{1,2}(\s+\d{1,2}:\d{2}(:\d{2}(\.\d+)?)?(\s*[AaPp][Mm])?)?\s*$")

    ''' <summary>A date literal compared with a DATETIME column is written the way dates are stored.</summary>
    Private Sub NormaliseDateLiteral(nodes As List(Of Node), i As Integer, dateColumns As HashSet(Of String))
        Dim t = nodes(i)
        If Not DateLiteral.IsMatch(t.Text) Then Return
        Dim col As Node = Nothing
        Dim cmp = Function(k As Integer) k >= 0 AndAlso k < nodes.Count AndAlso nodes(k).Kind = "o"c AndAlso "= < > <= >= <>".Split(" "c).Contains(nodes(k).Text)
        If cmp(i - 1) AndAlso i >= 2 Then col = nodes(i - 2)
        If col Is Nothing AndAlso cmp(i + 1) AndAlso i + 2 < nodes.Count AndAlso Not (i + 3 < nodes.Count AndAlso nodes(i + 3).IsOp(".")) Then col = nodes(i + 2)
        If col Is Nothing AndAlso i >= 2 AndAlso nodes(i - 1).IsWord("BETWEEN") Then col = nodes(i - 2)
        If col Is Nothing AndAlso i >= 4 AndAlso nodes(i - 1).IsWord("AND") AndAlso nodes(i - 3).IsWord("BETWEEN") Then col = nodes(i - 4)
        If col Is Nothing OrElse (col.Kind <> "w"c AndAlso col.Kind <> "q"c) OrElse Not dateColumns.Contains(col.Text) Then Return
        Dim d As DateTime
        If ParseDate(t.Text, d) Then t.Text = d.ToString(IsoFormat, Globalization.CultureInfo.InvariantCulture)
    End Sub

    ''' <summary>SELECT TOP n ... becomes ... LIMIT n (wrapped when it is one member of a UNION).</summary>
    Private Sub RewriteTop(nodes As List(Of Node))
        Dim i = 0
        While i < nodes.Count
            If nodes(i).IsWord("SELECT") Then
                Dim k = i + 1
                ' Only TOP followed directly by a number token is rewritten; SQL Server also
                ' accepts TOP (n) and TOP n PERCENT, which pass through unchanged here.
                If k + 1 < nodes.Count AndAlso nodes(k).IsWord("TOP") AndAlso nodes(k + 1).Kind = "n"c Then
                    Dim count = nodes(k + 1)
                    nodes.RemoveRange(k, 2)
                    Dim e = i + 1
                    While e < nodes.Count AndAlso Not nodes(e).IsWord("UNION") : e += 1 : End While
                    Dim compound = e < nodes.Count OrElse (i > 0 AndAlso nodes.FindLastIndex(i - 1, Function(x) x.IsWord("UNION")) >= 0)
                    If compound Then
                        Dim member = nodes.GetRange(i, e - i)
                        member.Add(New Node("w"c, "LIMIT")) : member.Add(count)
                        nodes.RemoveRange(i, e - i)
                        nodes.InsertRange(i, Tokenize("SELECT * FROM"))
                        nodes.Insert(i + 3, Node.Group(member))
                    Else
                        nodes.Insert(e, New Node("w"c, "LIMIT")) : nodes.Insert(e + 1, count)
                    End If
                End If
            End If
            i += 1
        End While
    End Sub

    ' an operand is a chain of atoms joined by . * / % (and - on the left side)
    Private Function IsAtom(t As Node) As Boolean
        Return t.Kind = "s"c OrElse t.Kind = "n"c OrElse t.Kind = "v"c OrElse t.Kind = "q"c OrElse t.Kind = "g"c OrElse (t.Kind = "w"c AndAlso (Not Keywords.Contains(t.Text) OrElse t.IsWord("NULL")))
    End Function

    ''' <summary>Every binary + becomes tsql_add(a, b): numbers add, strings join (decided by SQLite's value types).</summary>
    Private Sub RewritePlus(nodes As List(Of Node))
        Dim i = 1
        While i < nodes.Count - 1
            If nodes(i).IsOp("+") AndAlso IsAtom(nodes(i - 1)) AndAlso IsAtom(nodes(i + 1)) OrElse
               nodes(i).IsOp("+") AndAlso IsAtom(nodes(i - 1)) AndAlso (nodes(i + 1).IsOp("-")) Then
                ' left operand
                Dim s = i - 1
                Do
                    If nodes(s).Kind = "g"c AndAlso s > 0 AndAlso nodes(s - 1).Kind = "w"c AndAlso IsAtom(nodes(s - 1)) Then s -= 1
                    If s >= 2 AndAlso (nodes(s - 1).IsOp(".") OrElse nodes(s - 1).IsOp("*") OrElse nodes(s - 1).IsOp("/") OrElse nodes(s - 1).IsOp("%") OrElse nodes(s - 1).IsOp("-")) AndAlso IsAtom(nodes(s - 2)) Then
                        s -= 2
                    Else
                        Exit Do
                    End If
                Loop
                ' right operand
                Dim e = i + 1
                If nodes(e).IsOp("-") Then e += 1
                Do
                    If e >= nodes.Count Then Exit Do
                    If nodes(e).Kind = "w"c AndAlso e + 1 < nodes.Count AndAlso nodes(e + 1).Kind = "g"c Then e += 1
                    If e + 2 < nodes.Count AndAlso (nodes(e + 1).IsOp(".") OrElse nodes(e + 1).IsOp("*") OrElse nodes(e + 1).IsOp("/") OrElse nodes(e + 1).IsOp("%")) AndAlso IsAtom(nodes(e + 2)) Then
                        e += 2
                    Else
                        Exit Do
                    End If
                Loop
                If e >= nodes.Count Then e = nodes.Count - 1
                Dim left = nodes.GetRange(s, i - s)
                Dim right = nodes.GetRange(i + 1, e - i)
                Dim items As New List(Of Node)(left)
                items.Add(New Node("o"c, ","))
                items.AddRange(right)
                nodes.RemoveRange(s, e - s + 1)
                nodes.Insert(s, New Node("w"c, "tsql_add"))
                nodes.Insert(s + 1, Node.Group(items))
                i = s + 1
            End If
            i += 1
        End While
    End Sub

    ' ---------- DDL ----------
    ''' <summary>CREATE TABLE with SQL Server types: IDENTITY; text columns compare case-insensitively.</summary>
    Public Function TranslateCreateTable(nodes As List(Of Node)) As String
        Dim gi = nodes.FindIndex(Function(x) x.Kind = "g"c)
        If gi < 0 Then Throw New SqlStandInException("Incorrect syntax near CREATE TABLE.")
        Dim outDefs As New List(Of List(Of Node))
        For Each d In Args(nodes(gi))
            If d.Exists(Function(x) x.IsWord("IDENTITY")) Then
                ' The whole definition becomes the column name plus INTEGER PRIMARY KEY
                ' AUTOINCREMENT, so the seed and increment of IDENTITY(seed, increment) are
                ' dropped and numbering follows SQLite, unlike SQL Server, which honours them.
                outDefs.Add(New List(Of Node) From {d(0), New Node("w"c, "INTEGER PRIMARY KEY AUTOINCREMENT")})
                Continue For
            End If
            ' column type: word [ (n) ]
            If d.Count >= 2 AndAlso d(1).IsWord("nvarchar") Then d.Insert(If(d.Count > 2 AndAlso d(2).Kind = "g"c, 3, 2), New Node("w"c, "COLLATE NOCASE"))
            outDefs.Add(d)
        Next
        Dim result As New List(Of Node)(nodes.GetRange(0, gi))
        result.Add(Node.Group(JoinArgs(outDefs)))
        Return Render(result)
    End Function
End Module
