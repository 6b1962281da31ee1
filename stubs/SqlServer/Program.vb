' Stand-in for Microsoft SQL Server (stubs/SqlServer): a small TDS server on 127.0.0.1 that keeps
' each database in a SQLite file (<DataFolder>/<name>.db) and translates the T-SQL EQMS sends.
'   mono SqlServer.exe [--port N] [--data DIR]              serve (port 14333, data "data" beside the exe)
'   mono SqlServer.exe [--data DIR] --load DBNAME script.sql run a T-SQL script (batches split on GO) and exit
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Module Program
    Public Function Main(args As String()) As Integer
        Dim port = 14333
        Dim dataFolder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")
        Dim loadDb As String = Nothing, loadFile As String = Nothing
        Dim i = 0
        While i < args.Length
            Select Case args(i)
                Case "--port" : i += 1 : port = CInt(args(i))
                Case "--data" : i += 1 : dataFolder = args(i)
                Case "--load" : loadDb = args(i + 1) : loadFile = args(i + 2) : i += 2
                Case Else
                    Console.Error.WriteLine("usage: SqlServer.exe [--port N] [--data DIR] [--load DBNAME script.sql]")
                    Return 2
            End Select
            i += 1
        End While
        dataFolder = Path.GetFullPath(dataFolder)
        If loadDb IsNot Nothing Then Return LoadScript(dataFolder, loadDb, loadFile)

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1," & port & " (data: " & dataFolder & ")")
        Do
            Dim c = listener.AcceptTcpClient()
            Dim conn As New TdsConnection(c, dataFolder)
            Dim t As New Thread(AddressOf conn.Run)
            t.IsBackground = True
            t.Start()
        Loop
    End Function

    ''' <summary>Creates the database file if missing and runs the script's GO-separated batches.</summary>
    Private Function LoadScript(dataFolder As String, dbName As String, file As String) As Integer
        Try
            Dim text = IO.File.ReadAllText(file)
            Using s As New Session(dataFolder)
                If Not IO.File.Exists(s.DbPath(dbName)) Then s.Execute("CREATE DATABASE [" & dbName & "]", Nothing)
                s.OpenDatabase(dbName)
                Dim batches = System.Text.RegularExpressions.Regex.Split(text, "^\s*GO\s*;?\s*$", System.Text.RegularExpressions.RegexOptions.Multiline Or System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                Dim n = 0
                For Each b In batches
                    n += 1
                    If b.Trim() = "" Then Continue For
                    For Each o In s.Execute(b, Nothing)
                        If o.Kind = "error" Then
                            Console.Error.WriteLine("Batch " & n & ": " & o.Message)
                            Console.Error.WriteLine(b.Trim())
                            Return 1
                        End If
                    Next
                Next
                Console.WriteLine("Loaded " & file & " into " & s.DbPath(dbName))
            End Using
            Return 0
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Return 1
        End Try
    End Function
End Module
