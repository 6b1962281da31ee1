' Stand-in for Microsoft SQL Server (stubs/SqlServer): the TDS 7.4 protocol as System.Data.SqlClient
' uses it without encryption - PRELOGIN, LOGIN7, SQL batch, RPC (sp_executesql), transaction manager
' requests and attention - answering with COLMETADATA/ROW/DONE/ERROR/ENVCHANGE tokens.
Imports System.Net.Sockets
Imports System.Globalization

''' <summary>
''' Serves one client socket in the TDS protocol without encryption, handing SQL text and
''' sp_executesql calls to a Session and sending the outcomes back as tokens. Run reads whole
''' messages, dispatches on the packet type, and every handler writes its tokens into the shared out
''' buffer before Send splits that buffer into packets and resets it. WriteRows chooses each
''' column's wire type from the declared type, or else from the values, and falls back to text when
''' a value does not fit that type.
''' </summary>
Public Class TdsConnection
    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private ReadOnly session As Session
    Private packetSize As Integer = 4096
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private out As New MemoryStream
    Private w As New BinaryWriter(out, Encoding.Unicode)

    Public Sub New(c As TcpClient, dataFolder As String)
        client = c
        client.NoDelay = True
        stream = c.GetStream()
        session = New Session(dataFolder)
    End Sub

    ' ---------- packets ----------
    Private Function ReadExact(n As Integer) As Byte()
        Dim buf(n - 1) As Byte
        Dim got = 0
        While got < n
            Dim r = stream.Read(buf, got, n - got)
            If r <= 0 Then Return Nothing
            got += r
        End While
        Return buf
    End Function

    ''' <summary>Reads one message (all packets up to end-of-message); returns Nothing when the client has gone.</summary>
    Private Function ReadMessage(ByRef type As Integer, ByRef status As Integer) As Byte()
        Dim all As New MemoryStream
        Dim first = True
        Do
            Dim h = ReadExact(8)
            If h Is Nothing Then Return Nothing
            Dim len = h(2) * 256 + h(3)
            If first Then type = h(0) : status = h(1) : first = False
            Dim body = ReadExact(len - 8)
            If body Is Nothing Then Return Nothing
            all.Write(body, 0, body.Length)
            If (h(1) And 1) = 1 Then Exit Do
        Loop
        Return all.ToArray()
    End Function

    Private Sub Send(Optional type As Byte = 4)
        Dim data = out.ToArray()
        out = New MemoryStream : w = New BinaryWriter(out, Encoding.Unicode)
        Dim max = packetSize - 8, pos = 0, id As Byte = 1
        Do
            Dim n = Math.Min(max, data.Length - pos)
            Dim last = pos + n >= data.Length
            Dim pkt(n + 7) As Byte
            pkt(0) = type : pkt(1) = If(last, CByte(1), CByte(0))
            pkt(2) = CByte((n + 8) >> 8) : pkt(3) = CByte((n + 8) And 255)
            ' The SPID in every packet header is fixed at 51, where SQL Server puts each session's
            ' own id.
            pkt(4) = 0 : pkt(5) = 51 : pkt(6) = id : pkt(7) = 0
            Buffer.BlockCopy(data, pos, pkt, 8, n)
            stream.Write(pkt, 0, pkt.Length)
            pos += n : id = CByte((id + 1) And 255)
            If last Then Exit Do
        Loop
    End Sub

    ' ---------- main loop ----------
    Public Sub Run()
        Try
            Do
                Dim type, status As Integer
                Dim msg = ReadMessage(type, status)
                If msg Is Nothing Then Exit Do
                If (status And &H18) <> 0 AndAlso session.Db IsNot Nothing Then session.Reset((status And &H10) <> 0)
                Select Case type
                    Case &H12 : PreLogin()
                    Case &H10 : Login(msg)
                    Case 1 : Batch(msg)
                    Case 3 : Rpc(msg)
                    Case 14 : TransactionRequest(msg)
                    Case 6 : WriteDone(&HFD, &H20, 0, 0) : Send()
                End Select
            Loop
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("connection error: " & ex.ToString())
        Finally
            session.Dispose()
            client.Close()
        End Try
    End Sub

    Private Sub PreLogin()
        ' options: VERSION, ENCRYPTION (2 = not supported), INSTOPT, THREADID, MARS
        Dim opts = New Byte()() {New Byte() {15, 0, 7, &HD0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {0}}
        Dim offset = opts.Length * 5 + 1
        For i = 0 To opts.Length - 1
            w.Write(CByte(i)) : WriteBE16(offset) : WriteBE16(opts(i).Length)
            offset += opts(i).Length
        Next
        w.Write(CByte(&HFF))
        For Each o In opts : w.Write(o) : Next
        Send()
    End Sub

    Private Sub WriteBE16(v As Integer)
        w.Write(CByte((v >> 8) And 255)) : w.Write(CByte(v And 255))
    End Sub

    Private Sub Login(msg As Byte())
        ' Only the packet size and the database name are read from LOGIN7; user name and password
        ' are never checked, where SQL Server authenticates the login and fails it with error
        ' 18456.
        Dim pSize = BitConverter.ToInt32(msg, 8)
        Dim dbOff = BitConverter.ToUInt16(msg, 68), dbLen = BitConverter.ToUInt16(msg, 70)
        Dim dbName = If(dbLen > 0, Encoding.Unicode.GetString(msg, dbOff, dbLen * 2), "master")
        If pSize >= 512 AndAlso pSize <= 32767 Then packetSize = pSize
        Try
            session.OpenDatabase(dbName)
        Catch ex As Exception
            WriteError(ex.Message, 4060, 11)
            WriteDone(&HFD, 2, 0, 0) : Send()
            Return
        End Try
        WriteEnv(1, Unicode(dbName), Unicode("master"))
        WriteEnvBytes(7, Collation, New Byte() {})
        WriteEnv(4, Unicode(packetSize.ToString()), Unicode("4096"))
        ' LOGINACK
        Dim prog = "Microsoft SQL Server"
        w.Write(CByte(&HAD))
        w.Write(CUShort(1 + 4 + 1 + prog.Length * 2 + 4))
        w.Write(CByte(1))
        w.Write(New Byte() {&H74, 0, 0, 4})
        w.Write(CByte(prog.Length)) : w.Write(Encoding.Unicode.GetBytes(prog))
        w.Write(New Byte() {15, 0, 7, &HD0})
        WriteDone(&HFD, 0, 0, 0)
        Send()
    End Sub

    Private Function Unicode(s As String) As Byte()
        Return Encoding.Unicode.GetBytes(s)
    End Function

    ' ---------- requests ----------
    Private Function SkipHeaders(msg As Byte()) As Integer
        If msg.Length < 4 Then Return 0
        Dim total = BitConverter.ToInt32(msg, 0)
        If total >= 4 AndAlso total <= msg.Length AndAlso total < 1024 Then Return total
        Return 0
    End Function

    Private Sub Batch(msg As Byte())
        Dim start = SkipHeaders(msg)
        Dim sql = Encoding.Unicode.GetString(msg, start, msg.Length - start)
        WriteOutcomes(session.Execute(sql, Nothing), False)
        Send()
    End Sub

    ''' <summary>One sp_executesql call (SqlClient names it by proc id): the statement, the parameter
    ''' declarations, then the parameter values.</summary>
    Private Sub Rpc(msg As Byte())
        Dim r As New BinaryReader(New MemoryStream(msg), Encoding.Unicode)
        ' The procedure name or id is skipped without being read, so every RPC request runs as
        ' sp_executesql, where SQL Server calls the procedure the request names.
        r.BaseStream.Position = SkipHeaders(msg) + 6 ' &HFFFF, proc id 10, option flags
        Try
            Dim values As New List(Of KeyValuePair(Of String, Object))
            While r.BaseStream.Position < r.BaseStream.Length
                Dim pn = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
                r.ReadByte() ' status
                values.Add(New KeyValuePair(Of String, Object)(pn, ReadParam(r)))
            End While
            Dim ps As New Dictionary(Of String, Object)
            For i = 2 To values.Count - 1
                ps(values(i).Key) = values(i).Value
            Next
            WriteOutcomes(session.Execute(CStr(values(0).Value), ps), True)
            w.Write(CByte(&H79)) : w.Write(0) ' RETURNSTATUS
            WriteDone(&HFE, 0, 0, 0)
        Catch ex As Exception
            out = New MemoryStream : w = New BinaryWriter(out, Encoding.Unicode)
            WriteError("The SQL Server stand-in could not read the RPC request: " & ex.Message)
            WriteDone(&HFE, 2, 0, 0)
        End Try
        Send()
    End Sub

    ''' <summary>Reads TYPE_INFO and the value of one RPC parameter; values become what SQLite binds.
    ''' SqlClient sends the program's values (Integer, Long, Boolean, Double, Date, String, DBNull) as
    ''' INTN, BITN, FLTN, DATETIMN and NVARCHAR.</summary>
    Private Function ReadParam(r As BinaryReader) As Object
        Dim t = r.ReadByte()
        Select Case t
            Case &H26, &H68, &H6D, &H6F ' INTN BITN FLTN DATETIMN
                r.ReadByte()
                Dim len = r.ReadByte()
                If len = 0 Then Return Nothing
                Select Case t
                    Case &H26
                        Select Case len
                            Case 1 : Return CLng(r.ReadByte())
                            Case 2 : Return CLng(r.ReadInt16())
                            Case 4 : Return CLng(r.ReadInt32())
                            Case Else : Return r.ReadInt64()
                        End Select
                    Case &H68 : Return If(r.ReadByte() <> 0, 1L, 0L)
                    Case &H6D : Return If(len = 4, CDbl(r.ReadSingle()), r.ReadDouble())
                    Case Else
                        Dim days = r.ReadInt32()
                        Dim ticks = r.ReadUInt32()
                        Return New DateTime(1900, 1, 1).AddDays(days).AddMilliseconds(Math.Round(ticks * 10 / 3.0)).ToString(IsoFormat, CultureInfo.InvariantCulture)
                End Select
            Case &HE7 ' NVARCHAR
                Dim maxLen = r.ReadUInt16()
                r.ReadBytes(5)
                Dim data As Byte()
                If maxLen = &HFFFF Then
                    data = ReadPlp(r)
                Else
                    Dim len = r.ReadUInt16()
                    If len = &HFFFF Then Return Nothing
                    data = r.ReadBytes(len)
                End If
                If data Is Nothing Then Return Nothing
                Return Encoding.Unicode.GetString(data)
            Case Else
                Throw New Exception("parameter type 0x" & t.ToString("X2") & " is not supported")
        End Select
    End Function

    Private Function ReadPlp(r As BinaryReader) As Byte()
        Dim total = r.ReadUInt64()
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim chunk = r.ReadUInt32()
            If chunk = 0 Then Exit Do
            Dim b = r.ReadBytes(CInt(chunk))
            ms.Write(b, 0, b.Length)
        Loop
        Return ms.ToArray()
    End Function

    Private Sub TransactionRequest(msg As Byte())
        Dim outs As New List(Of Outcome)
        Try
            ' Request types other than 5, 7 and 8, such as save transaction, do nothing and get a
            ' bare DONE, where SQL Server carries them out.
            Select Case BitConverter.ToUInt16(msg, SkipHeaders(msg))
                Case 5 : session.BeginTran(outs)
                Case 7 : session.CommitTran(outs)
                Case 8 : session.RollbackTran(outs)
            End Select
        Catch ex As Exception
            outs.Add(New Outcome With {.Kind = "error", .Message = ex.Message})
        End Try
        WriteOutcomes(outs, False)
        Send()
    End Sub

    ' ---------- tokens ----------
    Private Sub WriteOutcomes(outs As List(Of Outcome), inProc As Boolean)
        Dim doneToken = If(inProc, &HFF, &HFD)
        If outs.Count = 0 Then WriteDone(doneToken, 0, 0, 0) : Return
        For i = 0 To outs.Count - 1
            Dim o = outs(i)
            Dim more = If(i < outs.Count - 1 OrElse inProc, 1, 0)
            Select Case o.Kind
                Case "rows" : WriteRows(o.Result)
                Case "env"
                    If o.EnvType = 8 Then
                        WriteEnvBytes(8, BitConverter.GetBytes(CLng(session.GetHashCode())), New Byte() {})
                    Else
                        WriteEnvBytes(o.EnvType, New Byte() {}, BitConverter.GetBytes(CLng(session.GetHashCode())))
                    End If
                    If i = outs.Count - 1 Then WriteDone(doneToken, more, 0, 0)
                Case "count" : WriteDone(doneToken, more Or &H10, o.CurCmd, o.Count)
                Case "done" : WriteDone(doneToken, more, o.CurCmd, 0)
                Case "error"
                    WriteError(o.Message)
                    WriteDone(doneToken, more Or 2, 0, 0)
            End Select
        Next
    End Sub

    Private Sub WriteDone(token As Integer, status As Integer, curCmd As Integer, count As Long)
        If session.Db IsNot Nothing AndAlso session.Db.InTransaction Then status = status Or 4
        w.Write(CByte(token)) : w.Write(CUShort(status)) : w.Write(CUShort(curCmd)) : w.Write(count)
    End Sub

    Private Sub WriteError(message As String, Optional number As Integer = 50000, Optional severity As Byte = 16)
        If message.Length > 2000 Then message = message.Substring(0, 2000)
        Dim server = "SQLSTANDIN"
        w.Write(CByte(&HAA))
        w.Write(CUShort(4 + 1 + 1 + 2 + message.Length * 2 + 1 + server.Length * 2 + 1 + 4))
        w.Write(number) : w.Write(CByte(1)) : w.Write(severity)
        w.Write(CUShort(message.Length)) : w.Write(Unicode(message))
        w.Write(CByte(server.Length)) : w.Write(Unicode(server))
        w.Write(CByte(0))
        w.Write(1)
    End Sub

    Private Sub WriteEnv(type As Integer, newV As Byte(), oldV As Byte())
        w.Write(CByte(&HE3)) : w.Write(CUShort(3 + newV.Length + oldV.Length))
        w.Write(CByte(type))
        w.Write(CByte(newV.Length \ 2)) : w.Write(newV)
        w.Write(CByte(oldV.Length \ 2)) : w.Write(oldV)
    End Sub

    Private Sub WriteEnvBytes(type As Integer, newV As Byte(), oldV As Byte())
        w.Write(CByte(&HE3)) : w.Write(CUShort(3 + newV.Length + oldV.Length))
        w.Write(CByte(type))
        w.Write(CByte(newV.Length)) : w.Write(newV)
        w.Write(CByte(oldV.Length)) : w.Write(oldV)
    End Sub

    ' ---------- result sets ----------
    ' column kinds: I4 I8 F8 BIT DT STR
    Private Class ColInfo
        Public Kind As String
        Public Max As Boolean
    End Class

    ''' <summary>The kind of a column of the schema's types (and of the typed aggregates); Nothing for others.</summary>
    Private Function KindFromDecl(decl As String) As String
        Select Case decl.Split("("c)(0).Trim().ToLowerInvariant()
            Case "int", "integer" : Return "I4"
            Case "bit" : Return "BIT"
            Case "float" : Return "F8"
            Case "datetime" : Return "DT"
            Case "nvarchar" : Return "STR"
        End Select
        Return Nothing
    End Function

    Private Shared ReadOnly IsoDate As New System.Text.RegularExpressions.Regex("^\d{4}-\d{2}-\d{2} \d{2}:\d{2}:\d{2}$")

    Private Function KindFromValues(rows As List(Of Object()), i As Integer) As String
        Dim hasInt = False, hasDbl = False, hasStr = False, big = False
        For Each row In rows
            Dim v = row(i)
            If TypeOf v Is Long Then
                hasInt = True
                If CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue Then big = True
            ElseIf TypeOf v Is Double Then
                hasDbl = True
            ElseIf TypeOf v Is String Then
                hasStr = True
            End If
        Next
        If hasStr AndAlso Not hasInt AndAlso Not hasDbl AndAlso
           rows.TrueForAll(Function(row) Not TypeOf row(i) Is String OrElse IsoDate.IsMatch(CStr(row(i)))) Then Return "DT"
        If hasStr Then Return "STR"
        If hasDbl Then Return "F8"
        If hasInt Then Return If(big, "I8", "I4")
        Return "STR"
    End Function

    ''' <summary>Converts a SQLite value to the column's .NET value; Nothing when it does not fit the type.</summary>
    Private Function Coerce(v As Object, c As ColInfo, ByRef ok As Boolean) As Object
        ok = True
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        Dim inv = CultureInfo.InvariantCulture
        Try
            Select Case c.Kind
                Case "I4", "I8"
                    Dim l As Long
                    If TypeOf v Is Long Then
                        l = CLng(v)
                    ElseIf TypeOf v Is Double AndAlso CDbl(v) = Math.Floor(CDbl(v)) Then
                        l = CLng(v)
                    ElseIf TypeOf v Is String AndAlso Long.TryParse(CStr(v).Trim(), NumberStyles.Integer, inv, l) Then
                    Else
                        ok = False : Return Nothing
                    End If
                    If c.Kind = "I4" AndAlso (l > Integer.MaxValue OrElse l < Integer.MinValue) Then ok = False : Return Nothing
                    Return l
                Case "F8"
                    If TypeOf v Is String Then
                        Dim d As Double
                        If Double.TryParse(CStr(v), NumberStyles.Float, inv, d) Then Return d
                        ok = False : Return Nothing
                    End If
                    Return CDbl(v)
                Case "BIT"
                    If TypeOf v Is String Then
                        Dim s = CStr(v).Trim().ToLowerInvariant()
                        If s = "true" OrElse s = "1" OrElse s = "-1" Then Return True
                        If s = "false" OrElse s = "0" Then Return False
                        ok = False : Return Nothing
                    End If
                    Return CDbl(v) <> 0
                Case "DT"
                    Dim d As DateTime
                    If ParseDate(v, d) Then Return d
                    ok = False : Return Nothing
                Case Else
                    Return NumText(v)
            End Select
        Catch
            ok = False : Return Nothing
        End Try
    End Function

    Private Sub WriteRows(res As StatementResult)
        Dim n = res.Names.Count
        Dim cols(n - 1) As ColInfo
        Dim values(res.Rows.Count - 1)() As Object
        For r = 0 To res.Rows.Count - 1 : values(r) = New Object(n - 1) {} : Next
        For i = 0 To n - 1
            Dim c As New ColInfo
            c.Kind = If(KindFromDecl(res.DeclTypes(i)), KindFromValues(res.Rows, i))
            Dim allOk = True
            For r = 0 To res.Rows.Count - 1
                Dim ok As Boolean
                values(r)(i) = Coerce(res.Rows(r)(i), c, ok)
                If Not ok Then allOk = False : Exit For
            Next
            If Not allOk Then
                c = New ColInfo With {.Kind = "STR"}
                For r = 0 To res.Rows.Count - 1
                    values(r)(i) = Coerce(res.Rows(r)(i), c, Nothing)
                Next
            End If
            Dim ci = i
            If c.Kind = "STR" Then c.Max = Array.Exists(values, Function(row) TypeOf row(ci) Is String AndAlso CStr(row(ci)).Length > 4000)
            cols(i) = c
        Next
        ' COLMETADATA
        w.Write(CByte(&H81)) : w.Write(CUShort(n))
        For i = 0 To n - 1
            Dim c = cols(i)
            w.Write(0) : w.Write(CUShort(9)) ' user type, flags: nullable + updatable unknown
            Select Case c.Kind
                Case "I4" : w.Write(CByte(&H26)) : w.Write(CByte(4))
                Case "I8" : w.Write(CByte(&H26)) : w.Write(CByte(8))
                Case "F8" : w.Write(CByte(&H6D)) : w.Write(CByte(8))
                Case "BIT" : w.Write(CByte(&H68)) : w.Write(CByte(1))
                Case "DT" : w.Write(CByte(&H6F)) : w.Write(CByte(8))
                Case Else : w.Write(CByte(&HE7)) : w.Write(CUShort(If(c.Max, &HFFFF, 8000))) : w.Write(Collation)
            End Select
            Dim name = ColumnName(res.Names(i))
            w.Write(CByte(name.Length)) : w.Write(Unicode(name))
        Next
        ' ROWs
        For Each row In values
            w.Write(CByte(&HD1))
            For i = 0 To n - 1
                WriteValue(row(i), cols(i))
            Next
        Next
    End Sub

    ''' <summary>Unnamed expressions come back without a name (SqlClient then calls them Column1, ...);
    ''' an alias with no digit, such as [%], keeps its name.</summary>
    Private Shared ReadOnly ExprName As New System.Text.RegularExpressions.Regex("^(?=.*\d)[\d\s+\-*/%.]+$")

    Private Function ColumnName(name As String) As String
        If name Is Nothing Then Return ""
        If name.Contains("(") OrElse name.StartsWith("'") OrElse ExprName.IsMatch(name) Then Return ""
        If name.Length > 128 Then name = name.Substring(0, 128)
        Return name
    End Function

    Private Sub WriteValue(v As Object, c As ColInfo)
        Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
        Select Case c.Kind
            Case "I4", "I8", "F8", "BIT", "DT"
                If isNull Then w.Write(CByte(0)) : Return
                Select Case c.Kind
                    Case "I4" : w.Write(CByte(4)) : w.Write(CInt(CLng(v)))
                    Case "I8" : w.Write(CByte(8)) : w.Write(CLng(v))
                    Case "F8" : w.Write(CByte(8)) : w.Write(CDbl(v))
                    Case "BIT" : w.Write(CByte(1)) : w.Write(CByte(If(CBool(v), 1, 0)))
                    Case "DT"
                        Dim d = CDate(v)
                        ' Dates before 1753 are clamped to 1753-01-01 here, where SQL Server's
                        ' datetime cannot hold them and raises an out-of-range error.
                        If d < New DateTime(1753, 1, 1) Then d = New DateTime(1753, 1, 1)
                        Dim days = CInt((d.Date - New DateTime(1900, 1, 1)).TotalDays)
                        Dim ticks = CLng(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                        ' The clamp keeps the time inside the day: 23:59:59.999 gives 86399999 ms
                        ' × 0.3 = 25919999.7, which rounds to 25920000 and becomes 25919999, that
                        ' is 23:59:59.997, while SQL Server rounds it up to 00:00 on the next day.
                        If ticks >= 25920000 Then ticks = 25919999
                        w.Write(CByte(8)) : w.Write(days) : w.Write(CUInt(ticks))
                End Select
            Case Else
                Dim b = If(isNull, Nothing, Unicode(CStr(v)))
                If c.Max Then
                    WritePlp(b)
                ElseIf b Is Nothing Then
                    w.Write(CUShort(&HFFFF))
                Else
                    w.Write(CUShort(b.Length)) : w.Write(b)
                End If
        End Select
    End Sub

    Private Sub WritePlp(b As Byte())
        If b Is Nothing Then w.Write(&HFFFFFFFFFFFFFFFFUL) : Return
        w.Write(CULng(b.Length))
        If b.Length > 0 Then w.Write(CUInt(b.Length)) : w.Write(b)
        w.Write(CUInt(0))
    End Sub
End Class
