' Tests of the stand-ins for outside libraries and hosts (issue 7): the SpinsoKey licence, the Excel
' and Outlook interop hosts, KellermanSoftware's ZipHelper, the SMS gateway and the FTP server.
' The SMS test starts SmsGateway.exe itself on a free port. The FTP test needs the FTP server the
' run starts on 127.0.0.1:2121 (user eqms, password eqms, writable).
Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Xunit
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel
Imports Excel = Microsoft.Office.Interop.Excel
Imports Outlook = Microsoft.Office.Interop.Outlook

Public Class StandInTests
    Implements IDisposable

    Private ReadOnly ms_Work As String = Path.Combine(Path.GetTempPath(), "eqms-standin-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(ms_Work)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Directory.Delete(ms_Work, True)
        Catch
        End Try
    End Sub

    ' ---- SpinsoKey: the licence always refuses ----

    <Theory>
    <InlineData(Global.SpinsoKey.License.edbtype.eAccess)>
    <InlineData(Global.SpinsoKey.License.edbtype.eSQLServer)>
    Public Sub Licence_AlwaysRefuses(ByVal dbType As Global.SpinsoKey.License.edbtype)
        Dim lic As New Global.SpinsoKey.License("127.0.0.1", "EQMS", "sa", "pw", dbType, "YOUR_LICENSE_KEY")
        lic.LoadValues()
        Assert.Equal("", lic.LicenseType())
        Assert.True(lic.IsExpired())
        Assert.True(lic.GetExpiryDays < 0)
        Assert.True(lic.ExpiryDate < Date.Today)
        Assert.Equal(0, lic.NoOfUsers)
        Dim id1 As String = lic.GetSessionID(), id2 As String = lic.GetSessionID()
        Assert.NotEqual(id1, id2)
        Assert.True(Guid.TryParse(id1, Nothing))
    End Sub

    ' ---- Excel: the upload forms' header check reads a workbook written by NPOI ----

    <Theory>
    <InlineData(".xls")>
    <InlineData(".xlsx")>
    Public Sub Excel_OpensWorkbookAndReadsHeaderCells(ByVal extension As String)
        Dim file As String = Path.Combine(ms_Work, "Cusotmer Format" & extension)
        Dim book As IWorkbook = If(extension = ".xls", DirectCast(New HSSFWorkbook(), IWorkbook), New XSSFWorkbook())
        Dim row As IRow = book.CreateSheet("Sheet1").CreateRow(0)
        row.CreateCell(0).SetCellValue("CustomerName")
        row.CreateCell(1).SetCellValue("CustomerAddress")
        row.CreateCell(3).SetCellValue(42.5)
        Using fs As FileStream = IO.File.Create(file)
            book.Write(fs)
        End Using

        ' As frmUploadCustomer / frmUploadParameter do it.
        Dim xlApp As Excel.Application = New Excel.ApplicationClass
        Dim xlBook As Excel.Workbook = xlApp.Workbooks.Open(file)
        Dim xlSheet As Excel.Worksheet = xlBook.Worksheets("Sheet1")
        Dim x As Object = xlSheet.Cells(1, 1).Value
        Assert.True(x = "CustomerName")
        Assert.Equal(Of Object)("CustomerAddress", xlSheet.Cells(1, 2).Value)
        Assert.Null(xlSheet.Cells(1, 3).Value)
        Assert.Equal(Of Object)(42.5, xlSheet.Cells(1, 4).Value)
        Assert.Null(xlSheet.Cells(2, 1).Value)
        ' A missing sheet throws: the forms report "Please Check The Excel Sheet Name".
        Assert.ThrowsAny(Of Exception)(Function() xlBook.Worksheets("Customers"))
        xlBook.Close()
        xlApp.Quit()
    End Sub

    ' ---- Outlook: Send writes the message into the outbox, Display into outbox/drafts ----

    <Fact>
    Public Sub Outlook_SendWritesMessageToOutbox()
        Dim outbox As String = Path.Combine(ms_Work, "outbox")
        Dim attachment As String = Path.Combine(ms_Work, "quote.pdf")
        IO.File.WriteAllBytes(attachment, New Byte() {1, 2, 3})
        Dim before As String = Environment.GetEnvironmentVariable("EQMS_OUTBOX")
        Environment.SetEnvironmentVariable("EQMS_OUTBOX", outbox)
        Try
            ' As frmSendMail.wp_SendMail does it.
            Dim app As New Microsoft.Office.Interop.Outlook.Application
            Dim mail As Outlook.MailItem = app.CreateItem(Outlook.OlItemType.olMailItem)
            mail.To = "customer@example.com"
            mail.Subject = "Your enquiry 42"
            mail.BodyFormat = Outlook.OlBodyFormat.olFormatHTML
            mail.HTMLBody = "<p>Dear customer</p>"
            mail.Attachments.Add(attachment)
            mail.Send()

            Dim sent As String() = Directory.GetFiles(outbox, "*.txt")
            Assert.Single(sent)
            Dim text As String = IO.File.ReadAllText(sent(0))
            Assert.Contains("To: customer@example.com", text)
            Assert.Contains("Subject: Your enquiry 42", text)
            Assert.Contains("<p>Dear customer</p>", text)
            Assert.Contains("Attachment: quote.pdf (3 bytes)", text)

            ' No recipient: Outlook refuses to send. Display (frmLicence) leaves a draft, not a sent mail.
            Dim blank As Outlook.MailItem = app.CreateItem(Outlook.OlItemType.olMailItem)
            blank.Subject = "License request"
            Assert.ThrowsAny(Of Exception)(Sub() blank.Send())
            blank.Display()
            Assert.Single(Directory.GetFiles(outbox, "*.txt"))
            Assert.Single(Directory.GetFiles(Path.Combine(outbox, "drafts"), "*.txt"))
            Assert.ThrowsAny(Of Exception)(Sub() blank.Attachments.Add(Path.Combine(ms_Work, "missing.pdf")))
        Finally
            Environment.SetEnvironmentVariable("EQMS_OUTBOX", before)
        End Try
    End Sub

    ' ---- ZipHelper: a folder zipped into a .bup and extracted comes back byte-equal ----

    <Fact>
    Public Sub ZipHelper_BackupAndRestoreRoundTrip()
        Dim source As String = Path.Combine(ms_Work, "EQMS_DMS")
        Directory.CreateDirectory(Path.Combine(source, "Enquiry", "42"))
        Directory.CreateDirectory(Path.Combine(source, "DMSTemp"))
        IO.File.WriteAllText(Path.Combine(source, "readme"), "no extension")
        Dim data(70000) As Byte
        Dim rnd As New Random(7)
        rnd.NextBytes(data)
        IO.File.WriteAllBytes(Path.Combine(source, "Enquiry", "42", "offer.pdf"), data)

        ' Backslash paths, as the backup jobs build them.
        Dim bup As String = ms_Work & "\Backup\EQMS_DMS_14_12_2026_10_00_00.bup"
        Dim zh As New KellermanSoftware.SharpZipWrapper.ZipHelper
        zh.AddFilesToZip(bup, ms_Work & "\EQMS_DMS", "*.*", True, "")
        Dim target As String = Path.Combine(ms_Work, "Restore")
        zh.ExtractFilesFromZip(bup.Replace("\", Path.DirectorySeparatorChar), target, "")

        Dim files As String() = Directory.GetFiles(source, "*", SearchOption.AllDirectories)
        Assert.Equal(2, files.Length)
        For Each f As String In files
            Dim copy As String = Path.Combine(target, f.Substring(source.Length + 1))
            Assert.Equal(IO.File.ReadAllBytes(f), IO.File.ReadAllBytes(copy))
        Next
        Assert.True(Directory.Exists(Path.Combine(target, "DMSTemp")))
    End Sub

    ' ---- SMS gateway: a message sent the way frmSendSMS sends it lands in the gateway's log ----

    <Fact>
    Public Sub SmsGateway_LogsEachMessage()
        Dim exe As String = FindSmsGateway()
        Dim port As Integer = FreePort()
        Dim log As String = Path.Combine(ms_Work, "sms.log")
        Dim psi As New ProcessStartInfo("mono", """" & exe & """ --port " & port & " --log """ & log & """")
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Dim gateway As Process = Process.Start(psi)
        Try
            Dim template As String = "http://127.0.0.1:" & port & "/send?username=@un@&password=@pwd@&sendername=@sID@&mobileno=@mno@&message=@msg@"
            Dim url As String = template.Replace("@un@", "eqms").Replace("@pwd@", "secret").Replace("@sID@", "EQMSCO") _
                                        .Replace("@msg@", "Thank you for your enquiry" & Chr(13) & "EQMS").Replace("@mno@", "9876543210")
            Dim reply As String = Nothing
            Dim waited As New Stopwatch()
            waited.Start()
            Do
                Try
                    reply = New WebClient().UploadString(url, "POST")
                Catch ex As WebException When waited.ElapsedMilliseconds < 15000
                    Threading.Thread.Sleep(200)
                End Try
            Loop While reply Is Nothing
            Assert.StartsWith("OK", reply)

            ' The frmAdmin / frmSQLSettings test message: fixed names after "?".
            Dim client As New WebClient()
            client.UploadString("http://127.0.0.1:" & port & "/send?username=eqms&password=secret&sendername=EQMSCO&mobileno=9000000001&message=SMS setting Confirmation", "POST")
            ' No number: the gateway refuses, so WebClient throws and the row is marked failed.
            Assert.Throws(Of WebException)(Function() client.UploadString("http://127.0.0.1:" & port & "/send?username=eqms&password=secret&message=hi", "POST"))

            Dim lines As String() = IO.File.ReadAllLines(log)
            Assert.Equal(2, lines.Length)
            Assert.EndsWith(vbTab & "9876543210" & vbTab & "EQMSCO" & vbTab & "eqms" & vbTab & "Thank you for your enquiry\rEQMS", lines(0))
            Assert.Contains(vbTab & "9000000001" & vbTab, lines(1))
            Assert.EndsWith(vbTab & "SMS setting Confirmation", lines(1))
        Finally
            If Not gateway.HasExited Then gateway.Kill()
            gateway.WaitForExit(5000)
        End Try
    End Sub

    ' ---- FTP: the attachment jobs' FtpWebRequest calls round-trip a file ----

    <Fact>
    Public Sub Ftp_UploadAndDownloadRoundTrip()
        Const BaseUrl As String = "ftp://127.0.0.1:2121"
        Dim enquiryDir As String = BaseUrl & "/EQMS_DMS/Enquiry/T" & Guid.NewGuid().ToString("N").Substring(0, 8)
        For Each dir As String In {BaseUrl & "/EQMS_DMS", BaseUrl & "/EQMS_DMS/Enquiry", enquiryDir}
            Try
                FtpCall(dir, WebRequestMethods.Ftp.MakeDirectory).Close()
            Catch ex As WebException ' 550: already there
            End Try
        Next
        Dim data(3000) As Byte
        Dim rnd As New Random(11)
        rnd.NextBytes(data)
        Dim fileUrl As String = enquiryDir & "/site photo.bin"

        ' Upload as frmFollowupAttacment does it.
        Dim up As FtpWebRequest = FtpRequest(fileUrl, WebRequestMethods.Ftp.UploadFile)
        up.Proxy = Nothing
        Using s As Stream = up.GetRequestStream()
            s.Write(data, 0, data.Length)
        End Using
        up.GetResponse().Close()

        ' Download as frmMyNewEnquiry does it (default method: download).
        Dim down As FtpWebRequest = DirectCast(WebRequest.Create(fileUrl), FtpWebRequest)
        down.Credentials = New NetworkCredential("eqms", "eqms")
        Dim copy As New MemoryStream()
        Using resp As FtpWebResponse = DirectCast(down.GetResponse(), FtpWebResponse)
            resp.GetResponseStream().CopyTo(copy)
        End Using
        Assert.Equal(data, copy.ToArray())

        Using list As New StreamReader(FtpCall(enquiryDir, WebRequestMethods.Ftp.ListDirectory).GetResponseStream())
            Assert.Contains("site photo.bin", list.ReadToEnd())
        End Using
        FtpCall(fileUrl, WebRequestMethods.Ftp.DeleteFile).Close()
        FtpCall(enquiryDir, WebRequestMethods.Ftp.RemoveDirectory).Close()
    End Sub

    ' ---- helpers ----

    Private Shared Function FtpRequest(ByVal url As String, ByVal method As String) As FtpWebRequest
        Dim request As FtpWebRequest = DirectCast(WebRequest.Create(url), FtpWebRequest)
        request.Credentials = New NetworkCredential("eqms", "eqms")
        request.Method = method
        Return request
    End Function

    Private Shared Function FtpCall(ByVal url As String, ByVal method As String) As FtpWebResponse
        Return DirectCast(FtpRequest(url, method).GetResponse(), FtpWebResponse)
    End Function

    Private Shared Function FreePort() As Integer
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = DirectCast(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Return port
    End Function

    ' SmsGateway.exe beside the tests (when the test project references it), else its build output.
    Private Shared Function FindSmsGateway() As String
        Dim dir As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        If IO.File.Exists(Path.Combine(dir.FullName, "SmsGateway.exe")) Then Return Path.Combine(dir.FullName, "SmsGateway.exe")
        While dir IsNot Nothing
            Dim candidate As String = Path.Combine(dir.FullName, "stubs", "SmsGateway", "bin", "Debug", "SmsGateway.exe")
            If IO.File.Exists(candidate) Then Return candidate
            dir = dir.Parent
        End While
        Throw New FileNotFoundException("SmsGateway.exe not found: build stubs/SmsGateway first.")
    End Function

End Class
