' Stand-in for Microsoft SQL Server (stubs/SqlServer): one client session - current database
' (one SQLite file per database), transactions, and the statements that are not plain SQL
' (SET, CREATE/DROP DATABASE, BACKUP, RESTORE, CREATE TABLE with SQL Server types).

''' <summary>What one statement produced, in order.</summary>
Public Class Outcome
    Public Kind As String            ' "rows", "count", "done", "env", "error"
    Public Result As StatementResult
    Public Count As Long
    Public CurCmd As Integer
    Public EnvType As Integer
    Public Message As String
End Class

Public Class Session
    Implements IDisposable
    Public DataFolder As String
    Public DbName As String = "master"
    Public Db As SqliteDb
    Private dateCols As HashSet(Of String)
    Private Shared ReadOnly FileLock As New Object

    Public Sub New(dataFolder As String)
        Me.DataFolder = dataFolder
        Directory.CreateDirectory(dataFolder)
    End Sub

    Public Function DbPath(name As String) As String
        Return Path.Combine(DataFolder, name & ".db")
    End Function

    ''' <summary>Opens a database (master is created on demand, others must exist).</summary>
    Public Sub OpenDatabase(name As String)
        Dim p = DbPath(name)
        If Not File.Exists(p) AndAlso Not name.Equals("master", StringComparison.OrdinalIgnoreCase) Then
            Throw New SqlStandInException("Cannot open database """ & name & """ requested by the login. The login failed.")
        End If
        Db = New SqliteDb(p)
        DbName = name
    End Sub

    ''' <summary>Connection-pool reset: roll back an open transaction.</summary>
    Public Sub Reset(keepTran As Boolean)
        If Not keepTran AndAlso Db.InTransaction Then
            Try : Db.Run("ROLLBACK", Nothing) : Catch : End Try
        End If
    End Sub

    Private Function DateColumns() As HashSet(Of String)
        If dateCols Is Nothing Then
            dateCols = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each v In Db.Column("SELECT p.name FROM sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type = 'table' AND (lower(p.type) LIKE '%date%')")
                dateCols.Add(CStr(v))
            Next
        End If
        Return dateCols
    End Function

    ''' <summary>Runs a T-SQL batch; stops at the first error (reported as the last outcome).</summary>
    Public Function Execute(sql As String, params As Dictionary(Of String, Object)) As List(Of Outcome)
        Dim outs As New List(Of Outcome)
        ' Any error ends the whole batch here, and the statements after it never run; SQL Server,
        ' by contrast, ends only the failing statement for many errors (a constraint violation,
        ' for one) and goes on with the rest of the batch.
        Try
            For Each stmt In SplitStatements(Tokenize(sql))
                ExecuteStatement(stmt, params, outs)
            Next
        Catch ex As Exception
            outs.Add(New Outcome With {.Kind = "error", .Message = ex.Message})
        End Try
        Return outs
    End Function

    Private Sub Done(outs As List(Of Outcome), Optional count As Long = -1, Optional curCmd As Integer = 0)
        outs.Add(New Outcome With {.Kind = If(count >= 0, "count", "done"), .Count = Math.Max(count, 0), .CurCmd = curCmd})
    End Sub

    Private Function NameAt(toks As List(Of Node), i As Integer) As String
        If i >= toks.Count Then Throw New SqlStandInException("Incorrect syntax: a name is missing.")
        Return toks(i).Text
    End Function

    Private Function StringAfter(toks As List(Of Node), word As String) As String
        Dim i = toks.FindIndex(Function(x) x.IsWord(word))
        Dim s = If(i < 0, -1, toks.FindIndex(i, Function(x) x.Kind = "s"c))
        If s < 0 Then Throw New SqlStandInException("Incorrect syntax: " & word & " = N'path' expected.")
        Return toks(s).Text
    End Function

    Private Sub ExecuteStatement(toks As List(Of Node), params As Dictionary(Of String, Object), outs As List(Of Outcome))
        Dim w0 = If(toks(0).Kind = "w"c, toks(0).Text.ToUpperInvariant(), "")
        Dim w1 = If(toks.Count > 1 AndAlso toks(1).Kind = "w"c, toks(1).Text.ToUpperInvariant(), "")
        Select Case w0
            Case "SET"
                ' Every SET statement is accepted and ignored, not only IDENTITY_INSERT, whereas
                ' SQL Server applies the option (SET NOCOUNT ON, for one, stops the row-count
                ' messages).
                Done(outs) ' IDENTITY_INSERT: nothing to do in SQLite
            Case "CREATE"
                If w1 = "DATABASE" Then
                    Dim p = DbPath(NameAt(toks, 2))
                    SyncLock FileLock
                        If File.Exists(p) Then Throw New SqlStandInException("Database '" & NameAt(toks, 2) & "' already exists. Choose a different database name.")
                        Using d As New SqliteDb(p)
                            d.Run("PRAGMA user_version = 1", Nothing)
                        End Using
                    End SyncLock
                    Done(outs)
                Else
                    Dim nested = Nest(toks)
                    Db.Run(TranslateCreateTable(nested), Nothing)
                    Dim gi = nested.FindIndex(Function(x) x.Kind = "g"c)
                    dateCols = Nothing
                    DateTriggers(nested(gi - 1).Text)
                    Done(outs)
                End If
            Case "DROP"
                ' The third token is taken as a database name whatever the second word is, so any
                ' DROP here deletes a database file, and only this session's current database
                ' counts as in use; SQL Server drops a table for DROP TABLE and also refuses a
                ' database that other connections are using.
                Dim name = NameAt(toks, 2)
                If name.Equals(DbName, StringComparison.OrdinalIgnoreCase) Then Throw New SqlStandInException("Cannot drop database """ & name & """ because it is currently in use.")
                If Not File.Exists(DbPath(name)) Then Throw New SqlStandInException("Cannot drop the database '" & name & "', because it does not exist.")
                File.Delete(DbPath(name))
                Done(outs)
            Case "BACKUP"
                ' A Windows path (the program's backslashes) names the same file here.
                Backup(NameAt(toks, 2), StringAfter(toks, "DISK").Replace("\"c, Path.DirectorySeparatorChar))
                Done(outs)
            Case "RESTORE"
                Restore(NameAt(toks, 2), StringAfter(toks, "DISK").Replace("\"c, Path.DirectorySeparatorChar))
                Done(outs)
            Case Else
                Dim nested = Nest(toks)
                SysDatabases(nested)
                RewriteExpr(nested, DateColumns())
                For Each r In Db.Run(Render(nested), params)
                    If r.IsQuery Then
                        If r.Rows.Count = 0 Then AggregateTypes(nested, r)
                        outs.Add(New Outcome With {.Kind = "rows", .Result = r})
                        Done(outs, r.Rows.Count, &HC1)
                    Else
                        Done(outs, Math.Max(r.Changes, 0), If(w0 = "INSERT", &HC3, If(w0 = "DELETE", &HC4, &HC5)))
                    End If
                Next
        End Select
    End Sub

    ''' <summary>With no rows SQLite gives no type for an expression column: COUNT(...) is int and
    ''' SUM/AVG(...) float, as SQL Server would describe them.</summary>
    Private Sub AggregateTypes(nested As List(Of Node), r As StatementResult)
        Dim s = nested.FindIndex(Function(x) x.IsWord("SELECT"))
        If s < 0 Then Return
        Dim f = nested.FindIndex(s, Function(x) x.IsWord("FROM"))
        Dim items = Args(Node.Group(nested.GetRange(s + 1, If(f < 0, nested.Count, f) - s - 1)))
        If items.Count <> r.DeclTypes.Count Then Return
        For i = 0 To items.Count - 1
            If r.DeclTypes(i) <> "" OrElse items(i).Count < 2 OrElse items(i)(1).Kind <> "g"c Then Continue For
            If items(i)(0).IsWord("COUNT") Then r.DeclTypes(i) = "int"
            If items(i)(0).IsWord("SUM", "AVG") Then r.DeclTypes(i) = "float"
        Next
    End Sub

    ' ---- transactions ----
    Public Sub BeginTran(outs As List(Of Outcome))
        ' BEGIN IMMEDIATE takes the write lock on the whole file, so writes from other connections
        ' wait. A second BEGIN inside an open transaction fails, unlike SQL Server, which nests
        ' BEGIN TRANSACTION and counts it in @@TRANCOUNT.
        Db.Run("BEGIN IMMEDIATE", Nothing)
        outs.Add(New Outcome With {.Kind = "env", .EnvType = 8})
    End Sub

    Public Sub CommitTran(outs As List(Of Outcome))
        If Not Db.InTransaction Then Throw New SqlStandInException("The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        Db.Run("COMMIT", Nothing)
        outs.Add(New Outcome With {.Kind = "env", .EnvType = 9})
    End Sub

    Public Sub RollbackTran(outs As List(Of Outcome))
        If Not Db.InTransaction Then Throw New SqlStandInException("The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        Db.Run("ROLLBACK", Nothing)
        outs.Add(New Outcome With {.Kind = "env", .EnvType = 10})
    End Sub

    ' ---- DDL helpers ----

    ''' <summary>Values written to DATETIME columns are stored as 'yyyy-MM-dd HH:mm:ss' (triggers call tsql_dt).</summary>
    Private Sub DateTriggers(table As String)
        Dim cols As New List(Of String)
        For Each r In Db.Run("SELECT name, type FROM pragma_table_info('" & table.Replace("'", "''") & "')", Nothing)
            For Each row In r.Rows
                If CStr(row(1)).ToLowerInvariant().Contains("date") Then cols.Add("""" & CStr(row(0)) & """")
            Next
        Next
        Dim q = """" & table & """"
        If cols.Count = 0 Then Return
        Dim sets = String.Join(", ", cols.ConvertAll(Function(c) c & " = tsql_dt(" & c & ")"))
        Db.Run("CREATE TRIGGER ""tsql_dt_" & table & "_i"" AFTER INSERT ON " & q & " BEGIN UPDATE " & q & " SET " & sets & " WHERE rowid = NEW.rowid; END", Nothing)
        Db.Run("CREATE TRIGGER ""tsql_dt_" & table & "_u"" AFTER UPDATE OF " & String.Join(", ", cols) & " ON " & q & " BEGIN UPDATE " & q & " SET " & sets & " WHERE rowid = NEW.rowid; END", Nothing)
    End Sub

    ' ---- databases ----

    ''' <summary>sys.databases is answered from the data folder's files.</summary>
    Private Sub SysDatabases(nested As List(Of Node))
        Dim found = False
        For i = 0 To nested.Count - 1
            If i >= nested.Count Then Exit For
            Dim t = nested(i)
            If t.Kind = "g"c Then SysDatabases(t.Items) : Continue For
            If t.IsWord("sys") AndAlso i + 2 < nested.Count AndAlso nested(i + 1).IsOp(".") AndAlso nested(i + 2).IsWord("databases") Then
                nested.RemoveRange(i, 2) : nested(i).Text = "temp.tsql_databases" : found = True
            End If
        Next
        If Not found Then Return
        ' The table has only a name column, one row per .db file in the data folder. SQL Server's
        ' sys.databases has many more columns and always lists master, tempdb, model and msdb.
        Db.Run("CREATE TEMP TABLE IF NOT EXISTS tsql_databases (name TEXT COLLATE NOCASE); DELETE FROM temp.tsql_databases", Nothing)
        For Each f In Directory.GetFiles(DataFolder, "*.db")
            Db.Run("INSERT INTO temp.tsql_databases VALUES (@n)", New Dictionary(Of String, Object) From {{"@n", Path.GetFileNameWithoutExtension(f)}})
        Next
    End Sub

    Private Sub Backup(name As String, target As String)
        If Not File.Exists(DbPath(name)) Then Throw New SqlStandInException("Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
        Dim dir = Path.GetDirectoryName(Path.GetFullPath(target))
        If Not Directory.Exists(dir) Then Throw New SqlStandInException("Cannot open backup device '" & target & "'. Operating system error 3(The system cannot find the path specified.).")
        ' An existing backup file is replaced, unlike SQL Server, whose BACKUP appends a new
        ' backup set to the file unless WITH INIT or FORMAT is given.
        If File.Exists(target) Then File.Delete(target)
        Using d As New SqliteDb(DbPath(name))
            d.Run("VACUUM INTO '" & target.Replace("'", "''") & "'", Nothing)
        End Using
    End Sub

    Private Sub CheckBackupFile(source As String)
        If Not File.Exists(source) Then Throw New SqlStandInException("Cannot open backup device '" & source & "'. Operating system error 2(The system cannot find the file specified.).")
        Dim head(15) As Byte
        Using fs = File.OpenRead(source)
            fs.Read(head, 0, 16)
        End Using
        If Encoding.ASCII.GetString(head, 0, 15) <> "SQLite format 3" Then Throw New SqlStandInException("The media family on device '" & source & "' is incorrectly formed. SQL Server cannot process this media family.")
    End Sub

    ''' <summary>Replaces every table of the database with the backup's (works while others are connected).</summary>
    Private Sub Restore(name As String, source As String)
        CheckBackupFile(source)
        Using target As New SqliteDb(DbPath(name))
            target.Run("ATTACH DATABASE '" & source.Replace("'", "''") & "' AS bak", Nothing)
            Try
                target.Run("BEGIN IMMEDIATE", Nothing)
                Try
                    ' Only the backup's tables with their rows, its triggers and its
                    ' sqlite_sequence counters are copied; its indexes and views are not, whereas
                    ' SQL Server's RESTORE brings back the whole database.
                    For Each t In target.Column("SELECT name FROM main.sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite_%'")
                        target.Run("DROP TABLE main.""" & CStr(t) & """", Nothing)
                    Next
                    For Each r In target.Run("SELECT name, sql FROM bak.sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite_%'", Nothing)
                        For Each row In r.Rows
                            target.Run(CStr(row(1)), Nothing)
                            target.Run("INSERT INTO main.""" & CStr(row(0)) & """ SELECT * FROM bak.""" & CStr(row(0)) & """", Nothing)
                        Next
                    Next
                    For Each s In target.Column("SELECT sql FROM bak.sqlite_master WHERE type = 'trigger'")
                        target.Run(CStr(s), Nothing)
                    Next
                    If target.Column("SELECT count(*) FROM bak.sqlite_master WHERE name = 'sqlite_sequence'")(0) > 0 Then
                        target.Run("DELETE FROM main.sqlite_sequence; INSERT INTO main.sqlite_sequence SELECT * FROM bak.sqlite_sequence", Nothing)
                    End If
                    target.Run("COMMIT", Nothing)
                Catch
                    target.Run("ROLLBACK", Nothing)
                    Throw
                End Try
            Finally
                target.Run("DETACH DATABASE bak", Nothing)
            End Try
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Db IsNot Nothing Then Db.Dispose()
    End Sub
End Class
