' Stands in for the outside SMS gateway (an HTTP service of an SMS provider) that EQMS sends text
' messages to. EQMS fills the SMS URL setting and posts it with WebClient.UploadString(url, "POST"):
' everything travels in the query string, either from the Control Panel template
' (@un@ @pwd@ @sID@ @mno@ @msg@ replaced in frmSendSMS / frmSMSControlPanel) or as
' url?username=..&password=..&sendername=..&mobileno=..&message=.. (frmAdmin, frmSQLSettings).
' This listener takes such requests on 127.0.0.1 and appends each message as one line to a log file:
'   time <TAB> mobileno <TAB> sendername <TAB> username <TAB> message
' (tab, CR, LF and "\" in the fields are written as \t \r \n \\), answering with an empty 200.
' Port 18080 and log file sms.log beside the program, or: --port N  --log FILE
Option Strict On

Imports System.IO
Imports System.Net
Imports System.Text

Namespace SmsGateway

    Public Module Program

        Private ReadOnly mo_Utf8 As New UTF8Encoding(False)

        Public Function Main(ByVal args As String()) As Integer
            Dim li_Port As Integer = 18080
            Dim ls_Log As String = "sms.log"

            Dim i As Integer = 0
            While i < args.Length
                Select Case args(i).ToLowerInvariant()
                    Case "--port"
                        i += 1 : li_Port = Integer.Parse(args(i))
                    Case "--log"
                        i += 1 : ls_Log = args(i)
                    Case Else
                        Console.Error.WriteLine("usage: SmsGateway.exe [--port N] [--log FILE]")
                        Return 2
                End Select
                i += 1
            End While
            If Not Path.IsPathRooted(ls_Log) Then
                ls_Log = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ls_Log)
            End If

            Dim lo_Listener As New HttpListener()
            lo_Listener.Prefixes.Add("http://127.0.0.1:" & li_Port & "/")
            lo_Listener.Start()
            Console.WriteLine("SMS gateway listening on http://127.0.0.1:" & li_Port & "/, log " & ls_Log)

            While True
                Dim lo_Context As HttpListenerContext = lo_Listener.GetContext()
                Try
                    Handle(lo_Context, ls_Log)
                Catch ex As Exception
                    Console.Error.WriteLine("request failed: " & ex.Message)
                    Try
                        lo_Context.Response.Abort()
                    Catch
                    End Try
                End Try
            End While
            Return 0
        End Function

        Private Sub Handle(ByVal Context As HttpListenerContext, ByVal LogFile As String)
            Dim lo_Request As HttpListenerRequest = Context.Request
            ' The body (EQMS posts the literal text "POST") carries nothing; it is read and dropped.
            If lo_Request.HasEntityBody Then
                Using lo_Body As New StreamReader(lo_Request.InputStream)
                    lo_Body.ReadToEnd()
                End Using
            End If
            Dim lo_Values As Dictionary(Of String, String) = ParseQuery(lo_Request.RawUrl)
            File.AppendAllText(LogFile, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & Field(lo_Values, "mobileno") & vbTab &
                               Field(lo_Values, "sendername") & vbTab & Field(lo_Values, "username") & vbTab &
                               Field(lo_Values, "message") & vbLf, mo_Utf8)
            Context.Response.Close()
        End Sub

        ' Name=value pairs after the first "?" of the raw request target, split on "&", with %xx and
        ' "+" decoded. A name given twice keeps its last value.
        Private Function ParseQuery(ByVal RawUrl As String) As Dictionary(Of String, String)
            Dim lo_Values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim li_Mark As Integer = RawUrl.IndexOf("?"c)
            If li_Mark < 0 Then Return lo_Values
            For Each ls_Pair As String In RawUrl.Substring(li_Mark + 1).Split("&"c)
                If ls_Pair = "" Then Continue For
                Dim li_Equals As Integer = ls_Pair.IndexOf("="c)
                Dim ls_Name As String = If(li_Equals < 0, ls_Pair, ls_Pair.Substring(0, li_Equals))
                Dim ls_Value As String = If(li_Equals < 0, "", ls_Pair.Substring(li_Equals + 1))
                lo_Values(Decode(ls_Name)) = Decode(ls_Value)
            Next
            Return lo_Values
        End Function

        Private Function Decode(ByVal Text As String) As String
            Return Uri.UnescapeDataString(Text.Replace("+"c, " "c))
        End Function

        ' One value of the query, "" when it is missing.
        Private Function Field(ByVal Values As Dictionary(Of String, String), ByVal Name As String) As String
            Dim Text As String = Nothing
            If Not Values.TryGetValue(Name, Text) Then Return ""
            Return Text.Replace("\", "\\").Replace(vbTab, "\t").Replace(vbCr, "\r").Replace(vbLf, "\n")
        End Function

    End Module

End Namespace
