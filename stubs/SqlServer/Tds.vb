' Stand-in for Microsoft SQL Server (stubs/SqlServer): the TDS 7.4 protocol as System.Data.SqlClient
' uses it without encryption - PRELOGIN, LOGIN7, SQL batch, RPC (sp_executesql), transaction manager
' requests and attention - answering with COLMETADATA/ROW/DONE/ERROR/ENVCHANGE tokens.
Imports System.Net.Sockets
Imports System.Globalization

Public Class TdsConnection
    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private ReadOnly session As Session
    Private packetSize As Integer = 4096
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private Shared ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)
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
                    Case 1 : If Not RunWatched(Sub() Batch(msg)) Then Exit Do
                    Case 3 : If Not RunWatched(Sub() Rpc(msg)) Then Exit Do
                    Case 14 : TransactionRequest(msg)
                    Case 6 : WriteDone(&HFD, &H20, 0, 0) : Send()
                    Case Else
                        WriteError("The SQL Server stand-in does not support TDS packet type " & type & ".")
                        WriteDone(&HFD, 2, 0, 0) : Send()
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

    ''' <summary>Runs a request on a worker thread; an Attention arriving meanwhile interrupts SQLite
    ''' and is acknowledged (DONE with the attention bit) after the request's answer.</summary>
    Private Function RunWatched(work As Action) As Boolean
        Dim failure As Exception = Nothing
        Dim worker As New Threading.Thread(Sub()
                                                Try
                                                    work()
                                                Catch ex As Exception
                                                    failure = ex
                                                End Try
                                            End Sub)
        worker.IsBackground = True
        worker.Start()
        Dim attention = False, gone = False
        While Not worker.Join(20)
            If Not attention AndAlso Not gone AndAlso client.Client.Poll(0, SelectMode.SelectRead) Then
                Dim type, status As Integer
                Dim msg = If(client.Available > 0, ReadMessage(type, status), Nothing)
                If msg Is Nothing Then gone = True Else attention = type = 6
                If Session.Trace Then Console.Error.WriteLine("during request: " & If(gone, "client gone", "packet type " & type))
                If session.Db IsNot Nothing Then sqlite3_interrupt(session.Db.Handle)
            End If
        End While
        If failure IsNot Nothing Then Throw failure
        If gone Then Return False
        If attention Then WriteDone(&HFD, &H20, 0, 0) : Send()
        Return True
    End Function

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
        Dim pSize = BitConverter.ToInt32(msg, 8)
        Dim dbOff = BitConverter.ToUInt16(msg, 68), dbLen = BitConverter.ToUInt16(msg, 70)
        Dim dbName = If(dbLen > 0, Encoding.Unicode.GetString(msg, dbOff, dbLen * 2), "master")
        If pSize >= 512 AndAlso pSize <= 32767 Then packetSize = pSize
        Try
            session.OpenDatabase(dbName)
            session.LoginDb = dbName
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

    Private Sub Rpc(msg As Byte())
        Dim r As New BinaryReader(New MemoryStream(msg), Encoding.Unicode)
        r.BaseStream.Position = SkipHeaders(msg)
        Try
            Do
                Dim nameLen = r.ReadUInt16()
                Dim procName As String
                If nameLen = &HFFFF Then
                    Dim id = r.ReadUInt16()
                    procName = If(id = 10, "sp_executesql", "proc#" & id)
                Else
                    procName = Encoding.Unicode.GetString(r.ReadBytes(nameLen * 2))
                End If
                r.ReadUInt16() ' option flags
                Dim values As New List(Of KeyValuePair(Of String, Object))
                While r.BaseStream.Position < r.BaseStream.Length
                    Dim b = msg(CInt(r.BaseStream.Position))
                    If b = &H80 OrElse b = &HFF Then Exit While
                    Dim pn = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
                    r.ReadByte() ' status
                    values.Add(New KeyValuePair(Of String, Object)(pn, ReadParam(r)))
                End While
                Dim last = r.BaseStream.Position >= r.BaseStream.Length
                If Not procName.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) AndAlso Not procName.Equals("dbo.sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                    WriteError("Could not find stored procedure '" & procName & "'.", 2812)
                    WriteDone(&HFE, 2, 0, 0)
                Else
                    Dim sql = CStr(values(0).Value)
                    Dim ps As New Dictionary(Of String, Object)
                    For i = 2 To values.Count - 1
                        ps(values(i).Key) = values(i).Value
                    Next
                    WriteOutcomes(session.Execute(sql, ps), True)
                    w.Write(CByte(&H79)) : w.Write(0) ' RETURNSTATUS
                    WriteDone(&HFE, If(last, 0, 1), 0, 0)
                End If
                If last Then Exit Do
                r.ReadByte() ' batch separator
            Loop
        Catch ex As Exception
            out = New MemoryStream : w = New BinaryWriter(out, Encoding.Unicode)
            WriteError("The SQL Server stand-in could not read the RPC request: " & ex.Message)
            WriteDone(&HFE, 2, 0, 0)
        End Try
        Send()
    End Sub

    ''' <summary>Reads TYPE_INFO and the value of one RPC parameter; values become what SQLite binds.</summary>
    Private Function ReadParam(r As BinaryReader) As Object
        Dim t = r.ReadByte()
        Select Case t
            Case &H1F : Return Nothing
            Case &H30 : Return CLng(r.ReadByte())
            Case &H34 : Return CLng(r.ReadInt16())
            Case &H38 : Return CLng(r.ReadInt32())
            Case &H7F : Return r.ReadInt64()
            Case &H32 : Return CLng(r.ReadByte())
            Case &H3B : Return CDbl(r.ReadSingle())
            Case &H3E : Return r.ReadDouble()
            Case &H3D : Return DateTimeValue(r, 8)
            Case &H3A : Return DateTimeValue(r, 4)
            Case &H3C : Return MoneyValue(r, 8)
            Case &H7A : Return MoneyValue(r, 4)
            Case &H26, &H68, &H6D, &H6F, &H6E, &H24 ' INTN BITN FLTN DATETIMN MONEYN GUID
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
                    Case &H6F : Return DateTimeValue(r, len)
                    Case &H6E : Return MoneyValue(r, len)
                    Case Else : Return New Guid(r.ReadBytes(16)).ToString().ToUpperInvariant()
                End Select
            Case &H6A, &H6C ' DECIMALN NUMERICN
                r.ReadByte() : r.ReadByte()
                Dim scale = r.ReadByte()
                Dim len = r.ReadByte()
                If len = 0 Then Return Nothing
                Dim sign = r.ReadByte()
                Dim mag = r.ReadBytes(len - 1)
                Dim v As Decimal = 0
                For i = mag.Length - 1 To 0 Step -1
                    v = v * 256D + mag(i)
                Next
                v = v / CDec(Math.Pow(10, scale))
                If sign = 0 Then v = -v
                If scale = 0 AndAlso v >= Long.MinValue AndAlso v <= Long.MaxValue Then Return CLng(v)
                Return CDbl(v)
            Case &H28 ' DATEN
                Dim len = r.ReadByte()
                If len = 0 Then Return Nothing
                Return DateFromDays(r).ToString(IsoFormat, CultureInfo.InvariantCulture)
            Case &H29, &H2A, &H2B ' TIMEN DATETIME2N DATETIMEOFFSETN
                Dim scale = r.ReadByte()
                Dim len = r.ReadByte()
                If len = 0 Then Return Nothing
                Dim tlen = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                Dim tb = r.ReadBytes(tlen)
                Dim ticks As Long = 0
                For i = tlen - 1 To 0 Step -1 : ticks = ticks * 256 + tb(i) : Next
                Dim tod = TimeSpan.FromTicks(ticks * CLng(Math.Pow(10, 7 - scale)))
                If t = &H29 Then Return New DateTime(1900, 1, 1).Add(tod).ToString(IsoFormat, CultureInfo.InvariantCulture)
                Dim d = DateFromDays(r).Add(tod)
                If t = &H2B Then d = d.AddMinutes(r.ReadInt16())
                Return d.ToString(IsoFormat, CultureInfo.InvariantCulture)
            Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD ' (n)varchar, (n)char, varbinary, binary
                Dim maxLen = r.ReadUInt16()
                If t <> &HA5 AndAlso t <> &HAD Then r.ReadBytes(5)
                Dim data As Byte()
                If maxLen = &HFFFF Then
                    data = ReadPlp(r)
                Else
                    Dim len = r.ReadUInt16()
                    If len = &HFFFF Then Return Nothing
                    data = r.ReadBytes(len)
                End If
                If data Is Nothing Then Return Nothing
                If t = &HA5 OrElse t = &HAD Then Return data
                Return If(t = &HE7 OrElse t = &HEF, Encoding.Unicode.GetString(data), Latin1.GetString(data))
            Case &H23, &H63, &H22 ' text, ntext, image
                r.ReadInt32()
                If t <> &H22 Then r.ReadBytes(5)
                Dim len = r.ReadInt32()
                If len < 0 Then Return Nothing
                Dim data = r.ReadBytes(len)
                If t = &H22 Then Return data
                Return If(t = &H63, Encoding.Unicode.GetString(data), Latin1.GetString(data))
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

    Private Function DateFromDays(r As BinaryReader) As DateTime
        Dim b = r.ReadBytes(3)
        Return New DateTime(1, 1, 1).AddDays(b(0) + b(1) * 256 + b(2) * 65536)
    End Function

    Private Function DateTimeValue(r As BinaryReader, len As Integer) As String
        Dim d As DateTime
        If len = 4 Then
            d = New DateTime(1900, 1, 1).AddDays(r.ReadUInt16()).AddMinutes(r.ReadUInt16())
        Else
            Dim days = r.ReadInt32()
            Dim ticks = r.ReadUInt32()
            d = New DateTime(1900, 1, 1).AddDays(days).AddMilliseconds(Math.Round(ticks * 10 / 3.0))
        End If
        Return d.ToString(IsoFormat, CultureInfo.InvariantCulture)
    End Function

    Private Function MoneyValue(r As BinaryReader, len As Integer) As Double
        If len = 4 Then Return r.ReadInt32() / 10000.0
        Dim hi As Long = r.ReadInt32(), lo As Long = r.ReadUInt32()
        Return ((hi << 32) Or lo) / 10000.0
    End Function

    Private Sub TransactionRequest(msg As Byte())
        Dim pos = SkipHeaders(msg)
        Dim req = BitConverter.ToUInt16(msg, pos)
        Dim outs As New List(Of Outcome)
        Try
            Select Case req
                Case 5 : session.BeginTran(outs)
                Case 7, 8
                    Dim nameLen = msg(pos + 2)
                    Dim flagsPos = pos + 3 + nameLen * 2
                    If req = 7 Then
                        session.TranCount = 1 : session.CommitTran(outs)
                    ElseIf nameLen > 0 Then
                        session.RollbackTran(outs, Encoding.Unicode.GetString(msg, pos + 3, nameLen * 2))
                    Else
                        session.RollbackTran(outs)
                    End If
                    If flagsPos < msg.Length AndAlso (msg(flagsPos) And 1) = 1 Then session.BeginTran(outs)
                Case 9
                    Dim nameLen = msg(pos + 2)
                    session.Db.Run("SAVEPOINT """ & Encoding.Unicode.GetString(msg, pos + 3, nameLen * 2) & """", Nothing)
                Case Else
                    Throw New SqlStandInException("Distributed transactions are not supported by the SQL Server stand-in.")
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
                    ElseIf o.EnvType = 1 Then
                        WriteEnv(1, Unicode(o.EnvNew), Unicode(o.EnvOld))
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
        If session.Db IsNot Nothing AndAlso session.TranCount > 0 Then status = status Or 4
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
    ' column kinds: I1 I2 I4 I8 F8 BIT DT DEC STR BIN
    Private Class ColInfo
        Public Kind As String
        Public Prec As Integer = 18
        Public Scale As Integer
        Public Max As Boolean
    End Class

    Private Function KindFromDecl(decl As String, c As ColInfo) As Boolean
        Dim d = decl.ToLowerInvariant().Trim()
        Dim baseName = d, args As String() = {}
        Dim p = d.IndexOf("("c)
        If p > 0 Then baseName = d.Substring(0, p).Trim() : args = d.Substring(p + 1).TrimEnd(")"c).Split(","c)
        Select Case baseName
            Case "int", "integer" : c.Kind = "I4"
            Case "bigint" : c.Kind = "I8"
            Case "smallint" : c.Kind = "I2"
            Case "tinyint" : c.Kind = "I1"
            Case "bit" : c.Kind = "BIT"
            Case "float", "real", "double" : c.Kind = "F8"
            Case "datetime", "smalldatetime", "date", "datetime2" : c.Kind = "DT"
            Case "money", "smallmoney" : c.Kind = "DEC" : c.Prec = 19 : c.Scale = 4
            Case "decimal", "numeric"
                c.Kind = "DEC"
                If args.Length > 0 Then c.Prec = Math.Min(38, CInt(args(0).Trim()))
                If args.Length > 1 Then c.Scale = CInt(args(1).Trim())
                If c.Scale > 28 Then c.Scale = 28
            Case "varchar", "nvarchar", "char", "nchar", "text", "ntext", "sysname", "uniqueidentifier" : c.Kind = "STR"
            Case Else : Return False
        End Select
        Return True
    End Function

    Private Shared ReadOnly IsoDate As New System.Text.RegularExpressions.Regex("^\d{4}-\d{2}-\d{2} \d{2}:\d{2}:\d{2}$")

    Private Function KindFromValues(rows As List(Of Object()), i As Integer) As String
        Dim hasInt = False, hasDbl = False, hasStr = False, hasBin = False, big = False
        For Each row In rows
            Dim v = row(i)
            If TypeOf v Is Long Then
                hasInt = True
                If CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue Then big = True
            ElseIf TypeOf v Is Double Then
                hasDbl = True
            ElseIf TypeOf v Is String Then
                hasStr = True
            ElseIf TypeOf v Is Byte() Then
                hasBin = True
            End If
        Next
        If hasStr AndAlso Not hasInt AndAlso Not hasDbl AndAlso Not hasBin AndAlso
           rows.TrueForAll(Function(row) Not TypeOf row(i) Is String OrElse IsoDate.IsMatch(CStr(row(i)))) Then Return "DT"
        If hasStr OrElse (hasBin AndAlso (hasInt OrElse hasDbl)) Then Return "STR"
        If hasBin Then Return "BIN"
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
                Case "I1", "I2", "I4", "I8"
                    Dim l As Long
                    If TypeOf v Is Long Then
                        l = CLng(v)
                    ElseIf TypeOf v Is Double AndAlso CDbl(v) = Math.Floor(CDbl(v)) Then
                        l = CLng(v)
                    ElseIf TypeOf v Is String AndAlso Long.TryParse(CStr(v).Trim(), NumberStyles.Integer, inv, l) Then
                    Else
                        ok = False : Return Nothing
                    End If
                    Dim lim = If(c.Kind = "I1", 255L, If(c.Kind = "I2", 32767L, If(c.Kind = "I4", CLng(Integer.MaxValue), Long.MaxValue)))
                    If l > lim OrElse (c.Kind = "I1" AndAlso l < 0) OrElse (c.Kind = "I2" AndAlso l < -32768) OrElse (c.Kind = "I4" AndAlso l < Integer.MinValue) Then ok = False : Return Nothing
                    Return l
                Case "F8"
                    If TypeOf v Is String Then
                        Dim d As Double
                        If Double.TryParse(CStr(v), NumberStyles.Float, inv, d) Then Return d
                        ok = False : Return Nothing
                    End If
                    If TypeOf v Is Byte() Then ok = False : Return Nothing
                    Return CDbl(v)
                Case "DEC"
                    Dim d As Decimal
                    If TypeOf v Is String Then
                        If Not Decimal.TryParse(CStr(v), NumberStyles.Float, inv, d) Then ok = False : Return Nothing
                    ElseIf TypeOf v Is Byte() Then
                        ok = False : Return Nothing
                    Else
                        d = CDec(v)
                    End If
                    Return Math.Round(d, c.Scale, MidpointRounding.AwayFromZero)
                Case "BIT"
                    If TypeOf v Is String Then
                        Dim s = CStr(v).Trim().ToLowerInvariant()
                        If s = "true" OrElse s = "1" OrElse s = "-1" Then Return True
                        If s = "false" OrElse s = "0" Then Return False
                        ok = False : Return Nothing
                    End If
                    If TypeOf v Is Byte() Then ok = False : Return Nothing
                    Return CDbl(v) <> 0
                Case "DT"
                    Dim d As DateTime
                    If ParseDate(v, d) Then Return d
                    ok = False : Return Nothing
                Case "BIN"
                    If TypeOf v Is Byte() Then Return v
                    ok = False : Return Nothing
                Case Else
                    If TypeOf v Is Byte() Then Return BitConverter.ToString(DirectCast(v, Byte())).Replace("-", "")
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
            If Not KindFromDecl(res.DeclTypes(i), c) Then c.Kind = KindFromValues(res.Rows, i)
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
                Case "I1" : w.Write(CByte(&H26)) : w.Write(CByte(1))
                Case "I2" : w.Write(CByte(&H26)) : w.Write(CByte(2))
                Case "I4" : w.Write(CByte(&H26)) : w.Write(CByte(4))
                Case "I8" : w.Write(CByte(&H26)) : w.Write(CByte(8))
                Case "F8" : w.Write(CByte(&H6D)) : w.Write(CByte(8))
                Case "BIT" : w.Write(CByte(&H68)) : w.Write(CByte(1))
                Case "DT" : w.Write(CByte(&H6F)) : w.Write(CByte(8))
                Case "DEC" : w.Write(CByte(&H6A)) : w.Write(CByte(17)) : w.Write(CByte(c.Prec)) : w.Write(CByte(c.Scale))
                Case "BIN" : w.Write(CByte(&HA5)) : w.Write(CUShort(&HFFFF))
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
        If name.Contains("(") OrElse name.StartsWith("'") OrElse name.Contains(" || ") OrElse ExprName.IsMatch(name) Then Return ""
        If name.Length > 128 Then name = name.Substring(0, 128)
        Return name
    End Function

    Private Sub WriteValue(v As Object, c As ColInfo)
        Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
        Select Case c.Kind
            Case "I1", "I2", "I4", "I8", "F8", "BIT", "DT", "DEC"
                If isNull Then w.Write(CByte(0)) : Return
                Select Case c.Kind
                    Case "I1" : w.Write(CByte(1)) : w.Write(CByte(CLng(v)))
                    Case "I2" : w.Write(CByte(2)) : w.Write(CShort(CLng(v)))
                    Case "I4" : w.Write(CByte(4)) : w.Write(CInt(CLng(v)))
                    Case "I8" : w.Write(CByte(8)) : w.Write(CLng(v))
                    Case "F8" : w.Write(CByte(8)) : w.Write(CDbl(v))
                    Case "BIT" : w.Write(CByte(1)) : w.Write(CByte(If(CBool(v), 1, 0)))
                    Case "DT"
                        Dim d = CDate(v)
                        If d < New DateTime(1753, 1, 1) Then d = New DateTime(1753, 1, 1)
                        Dim days = CInt((d.Date - New DateTime(1900, 1, 1)).TotalDays)
                        Dim ticks = CLng(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                        If ticks >= 25920000 Then ticks = 25919999
                        w.Write(CByte(8)) : w.Write(days) : w.Write(CUInt(ticks))
                    Case "DEC"
                        Dim d = CDec(v)
                        Dim scaled = Decimal.Truncate(Math.Abs(d) * CDec(Math.Pow(10, c.Scale)))
                        Dim bits = Decimal.GetBits(scaled)
                        w.Write(CByte(17)) : w.Write(CByte(If(d < 0, 0, 1)))
                        w.Write(bits(0)) : w.Write(bits(1)) : w.Write(bits(2)) : w.Write(0)
                End Select
            Case "BIN"
                WritePlp(If(isNull, Nothing, DirectCast(v, Byte())))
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
