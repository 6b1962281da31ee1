' The utility jobs of the Enterprise window (edition 4), each from its menu item as a user runs
' it: the control panel (J31), Send SMS (J10), Send e-mail (J11) and the four Excel uploads
' (J12-J15); then the branches they rest on. The SMS test starts the SMS gateway stand-in on a
' free port; the control panel's FTP check uses the FTP server tests/run.sh starts on
' 127.0.0.1:2121. Reading an uploaded .xls goes through Jet OleDb, which Mono lacks, so the upload
' tests fill the table the read fills and press Save.
Imports System.Linq
Imports System.Net
Imports System.Reflection
Imports System.Windows.Forms
Imports EQMS

''' <summary>
''' Shares the Database collection, so it never runs alongside the sign-in tests that change the
''' same settings rows and globals.
''' </summary>
<Collection("Database")>
Public Class UtilityJobTests

    <Fact>
    Public Sub J31_ControlPanel_SavesEachSetting_AndTheNextSignInLoadsThem()
        ' Each test gets its own temporary folder, made unique by an eight-character stamp, and
        ' deletes it in its Finally block.
        Dim ls_Work As String = NewFolder("j31")
        Dim ls_Dms As String = Path.Combine(ls_Work, "dms")
        Dim ls_Backup As String = Path.Combine(ls_Work, "backup")
        ' The @…@ placeholders are saved as written. The next sign-in must load back exactly this
        ' string.
        Dim ls_Sms As String = "http://127.0.0.1:1/send?username=@un@&password=@pwd@&sendername=@sID@&mobileno=@mno@&message=@msg@"
        ' The snapshot covers every SystemSettingsChild row's yes/no and text columns, so
        ' RestoreSettings can undo all the panel's saves.
        Dim saved As DataTable = SaveSettings()
        ' The DMS path is prepared with an EQMS_DMS folder inside it before the DMS panel verifies
        ' that path.
        Directory.CreateDirectory(Path.Combine(ls_Dms, "EQMS_DMS"))
        Directory.CreateDirectory(ls_Backup)
        ' FtpWebRequest throws a WebException on an error reply, so the folder is made only when
        ' the listing shows it is missing.
        If Not FtpExists("/EQMS_DMS") Then FtpRequest("/EQMS_DMS", WebRequestMethods.Ftp.MakeDirectory).Close()
        ' With no WHERE clause, all three flags are cleared on every row. So each Enable item
        ' below starts as "Enable", and the sign-in checks at the end show that the panel turned
        ' them on.
        wf_ExecuteStatement("UPDATE SystemSettingsChild SET sscYesNo1 = ?, sscYesNo2 = ?, sscYesNo3 = ?", False, False, False)
        RunOnUiThread(
            Sub()
                ' The FTP check writes C:\temp\EQMS_DMS, relative here.
                Dim ls_Cwd As String = Environment.CurrentDirectory
                ' The working directory is changed inside the UI thread's body and restored in
                ' Finally before the folder is deleted.
                Environment.CurrentDirectory = ls_Work
                Try
                    ' OpenMainWindow signs in, takes the notice's I Agree route with a follow-up
                    ' type present, and returns the edition's main window.
                    Dim main As frmMainEnterprise = CType(OpenMainWindow(), frmMainEnterprise)
                    Using dlg As New DialogAnswerer
                        ' Each panel opens as a modal dialog. The answerer hands it once to its
                        ' action here, and answers the message boxes the action's presses raise in
                        ' the meantime.
                        dlg.Handlers(GetType(frmSettings)) =
                            Sub(f)
                                Dim s As frmSettings = CType(f, frmSettings)
                                s.cboattachment.SelectedIndex = 1
                                s.cboattachments.SelectedIndex = 1
                                s.btnSave.PerformClick()
                                s.btnClose.PerformClick()
                            End Sub
                        dlg.Handlers(GetType(frmDMSControlPanel)) =
                            Sub(f)
                                Dim p As frmDMSControlPanel = CType(f, frmDMSControlPanel)
                                ' The property grid's selected object is a Customer, and setting
                                ' its DMS_Path replaces typing into the grid.
                                CType(p.pgDMSSettings.SelectedObject, Customer).DMS_Path = ls_Dms
                                ' Verify runs before Save, because the "… OK" texts checked below
                                ' come from the verify presses.
                                p.tsbVerify.PerformClick()
                                p.btnSave.PerformClick()
                                p.btnClose.PerformClick()
                            End Sub
                        dlg.Handlers(GetType(frmFTPControlPanel)) =
                            Sub(f)
                                Dim p As frmFTPControlPanel = CType(f, frmFTPControlPanel)
                                ' For the FTP panel, the selected object is a clsControlBind
                                ' holding URL, user and password.
                                Dim site As clsControlBind = CType(p.pgFTPSettings.SelectedObject, clsControlBind)
                                site.URL = "ftp://127.0.0.1:2121"
                                site.UserID = "eqms"
                                site.Password = "eqms"
                                ' The FTP verify is expected to remove its test file again. The
                                ' FtpExists check after the dialogs asserts that.
                                p.tsbVerify.PerformClick()
                                p.btnSave.PerformClick()
                                p.btnClose.PerformClick()
                            End Sub
                        dlg.Handlers(GetType(frmBackupControlPanel)) =
                            Sub(f)
                                Dim p As frmBackupControlPanel = CType(f, frmBackupControlPanel)
                                CType(p.pgBkpSettings.SelectedObject, clsBakup).Backup_Path = ls_Backup
                                p.tsbVerify.PerformClick()
                                p.btnSave.PerformClick()
                                p.btnClose.PerformClick()
                            End Sub
                        dlg.Handlers(GetType(frmSMSControlPanel)) =
                            Sub(f)
                                Dim p As frmSMSControlPanel = CType(f, frmSMSControlPanel)
                                Dim gateway As clsSMS = CType(p.pgSMSSettings.SelectedObject, clsSMS)
                                gateway.URL = ls_Sms
                                gateway.UserName = "eqms"
                                gateway.Password = "secret"
                                gateway.SenderName = "EQMSCO"
                                ' The SMS panel is only saved, not verified, so only its save
                                ' message is looked for.
                                p.btnSave.PerformClick()
                                p.btnClose.PerformClick()
                            End Sub

                        ' Opening the control panel sets ObjectForm.ObjFrmControlPanel, which the
                        ' next line reads.
                        main.tsmOrg_ControlPanel.PerformClick()
                        Dim cp As frmControlPanel = ObjectForm.ObjFrmControlPanel
                        cp.tsmiSetProp.PerformClick()
                        ' Each pair is an Enable item and its Properties item. The click on Enable
                        ' must flip its text to "Disable", and Properties then opens that panel's
                        ' dialog, which the handlers above fill.
                        For Each pair As ToolStripMenuItem() In {New ToolStripMenuItem() {cp.tsmiEnable, cp.tsmiProperties},
                                                               New ToolStripMenuItem() {cp.tsmiFTPEnable, cp.tsmiFTPProperty},
                                                               New ToolStripMenuItem() {cp.tsmiBkEnable, cp.tsmiBkProperties},
                                                               New ToolStripMenuItem() {cp.tsmiSMSEnable, cp.tsmiSMSProperties}}
                            Assert.Equal("Enable", pair(0).Text)
                            pair(0).PerformClick()
                            Assert.Equal("Disable", pair(0).Text)
                            pair(1).PerformClick()
                        Next
                        ' Contains is case-sensitive, so "DMS Settings saved!" and "DMS settings
                        ' saved!" must each have appeared.
                        For Each ls_Said As String In {"DMS Settings saved!", "DMS Path ...  OK", "DMS settings saved!",
                                                       "Attachment(S) Path ... OK", "Attachment(S) settings saved!",
                                                       "Backup Path ...  OK", "Backup Path saved!", "SMS settings saved!"}
                            Assert.Contains(dlg.Seen, Function(t) t.Contains(ls_Said))
                        Next
                    End Using
                    ' Saved encrypted; the FTP check left no test file on the site.
                    Assert.NotEqual("secret", CStr(Scalar("SELECT sscText3 FROM SystemSettingsChild WHERE sspID = ?", 6)))
                    ' The verify step's test folder must not be left on the FTP site.
                    Assert.False(FtpExists("/EQMS_DMS/DMSTemp"))

                    ' The start loads them (modStart.wp_LoadSettings at sign-in).
                    BasCommon.SMSURL = "" : BasCommon.SMSPassword = "" : BasCommon.FTPURL = "" : BasCommon.FTPPassword = ""
                    ' The globals are blanked, so the assertions below can only pass if the next
                    ' sign-in reads the values back from the database.
                    BasCommon.DMSPath = "" : BasCommon.BackupPath = "" : BasCommon.SMSEnable = False : BasCommon.DMSEnable = False
                    ' OpenMainWindow first closes every window and forgets the disposed screens,
                    ' then signs in afresh.
                    OpenMainWindow()
                    Assert.True(BasCommon.DMSEnable)
                    Assert.True(BasCommon.FTPEnable)
                    Assert.Equal(ls_Dms, BasCommon.DMSPath)
                    Assert.Equal("ftp://127.0.0.1:2121", BasCommon.FTPURL)
                    ' The FTP password is saved encrypted but expected back in the global as plain
                    ' text.
                    Assert.Equal("eqms", BasCommon.FTPPassword)
                    Assert.True(BasCommon.BackupEnable)
                    Assert.Equal(ls_Backup, BasCommon.BackupPath)
                    Assert.True(BasCommon.SMSEnable)
                    Assert.Equal(ls_Sms, BasCommon.SMSURL)
                    Assert.Equal("eqms", BasCommon.SMSUserName)
                    Assert.Equal("secret", BasCommon.SMSPassword)
                    Assert.Equal("EQMSCO", BasCommon.SMSSenderName)
                Finally
                    ' The windows are closed, the working directory is restored, and all settings
                    ' rows are put back before the work folder is deleted.
                    TestSetup.CloseForms()
                    Environment.CurrentDirectory = ls_Cwd
                    RestoreSettings(saved)
                    Directory.Delete(ls_Work, True)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub J10_SendSms_ToTheFilteredCustomers_EachNumberReachesTheGateway()
        ' The date filter below is set to this single day, so only enquiries made for it are
        ' picked up.
        Dim ld_Day As New Date(2031, 3, 15)
        Dim ls_Work As String = NewFolder("j10")
        Dim ls_Log As String = Path.Combine(ls_Work, "sms.log")
        Dim saved As DataTable = SaveSettings()
        Dim li_Port As Integer
        ' StartGateway returns the running process and hands back, through Port, the free port it
        ' found.
        Dim gateway As Process = StartGateway(ls_Log, ls_Work, li_Port)
        ' The SMS gateway as the SMS control panel saves it.
        wf_ExecuteStatement("UPDATE SystemSettingsChild SET sscYesNo1 = ?, sscText1 = ?, sscText2 = ?, sscText3 = ?, sscText4 = ? WHERE sspID = ?", True,
                            "http://127.0.0.1:" & li_Port & "/send?username=@un@&password=@pwd@&sendername=@sID@&mobileno=@mno@&message=@msg@",
                            "eqms", ClsEncryptDecrypt.Encrypt("secret"), "EQMSCO", 6)
        ' The first number carries a country prefix and the second field holds two comma-separated
        ' numbers. The last two enquiries have no phone or fall on another day, so the log must
        ' end up holding exactly three numbers.
        AddEnquiry("UT J10 Asha", ld_Day, "+919811111111", "")
        AddEnquiry("UT J10 Bala", ld_Day, "9822222222,9833333333", "")
        AddEnquiry("UT J10 No phone", ld_Day, "", "")
        AddEnquiry("UT J10 Other day", ld_Day.AddDays(-1), "9844444444", "")
        RunOnUiThread(
            Sub()
                Try
                    Dim main As frmMainEnterprise = CType(OpenMainWindow(), frmMainEnterprise)
                    Using dlg As New DialogAnswerer
                        main.tsmOrg_SMS.PerformClick()
                        Dim sms As frmSendSMS = ObjectForm.ObjFrmSendSms
                        ' picContinue is a PictureBox, which has no PerformClick, so its Click is
                        ' raised through OnClick.
                        RaiseClick(sms.picContinue)
                        Assert.True(sms.tabpageEnqiryDetails.Visible)
                        ' Each date picker gets its value and is then checked, so that the filter
                        ' is applied on both ends.
                        sms.dtpFromDt.Value = ld_Day : sms.dtpFromDt.Checked = True
                        sms.dtpToDate.Value = ld_Day : sms.dtpToDate.Checked = True
                        ' Each Next advances one page of the screen's tabs. The customer and
                        ' product pages keep their defaults.
                        sms.btnEnquiryNext.PerformClick()
                        sms.btnCustNext.PerformClick()
                        sms.btnProdNext.PerformClick()
                        ' The ampersand and hash would change a URL's meaning, and the log check
                        ' at the end needs the message to arrive as typed.
                        sms.txtSMSContain.Text = "Price list & offer #2 ready"
                        sms.btnTypetxtNext.PerformClick()
                        Assert.Equal(3, sms.grdCustomerList.Rows.Count)
                        sms.btnSMSFinish.PerformClick()
                        Assert.True(sms.tabpageSMS.Visible)
                        Assert.Equal("3", sms.lblSuccessCount.Text)
                        Assert.All(sms.grdSendSMSCustomer.Rows.Cast(Of DataGridViewRow)(), Sub(r) Assert.Equal("Done", CStr(r.Cells(5).Value)))
                        ' A successful send raises no message box at all.
                        Assert.Empty(dlg.Seen)
                    End Using
                    ' Each log line is tab-separated with the number in field 1. Sorting ordinally
                    ' makes the comparison independent of the order the sends happened in, and "+"
                    ' sorts before the digits.
                    Dim lines As String() = File.ReadAllLines(ls_Log)
                    Assert.Equal({"+919811111111", "9822222222", "9833333333"}, lines.Select(Function(l) l.Split(ControlChars.Tab)(1)).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray())
                    ' Every line must end with the sender name, the user name and the message, in
                    ' that order, separated by tabs.
                    Assert.All(lines, Sub(l) Assert.EndsWith(vbTab & "EQMSCO" & vbTab & "eqms" & vbTab & "Price list & offer #2 ready", l))
                Finally
                    TestSetup.CloseForms()
                    ' The gateway is killed only while it still runs, because Kill on an exited
                    ' process throws.
                    If Not gateway.HasExited Then gateway.Kill()
                    ' This test's enquiries all share the "UT J10 " prefix, so one LIKE removes
                    ' them.
                    wf_ExecuteStatement("DELETE FROM Enquiry WHERE enqName LIKE ?", "UT J10 %")
                    RestoreSettings(saved)
                    Directory.Delete(ls_Work, True)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub SendSms_RefusesWithoutGatewaySettings_AndAnEmptyMessage()
        Dim saved As DataTable = SaveSettings()
        RunOnUiThread(
            Sub()
                Try
                    ' With the flag off and the URL empty, the screen has no gateway to send
                    ' through.
                    wf_ExecuteStatement("UPDATE SystemSettingsChild SET sscYesNo1 = ?, sscText1 = ? WHERE sspID = ?", False, "", 6)
                    Dim main As frmMainEnterprise = CType(OpenMainWindow(), frmMainEnterprise)
                    Using dlg As New DialogAnswerer
                        main.tsmMy_UtilitySMS.PerformClick()
                        RaiseClick(ObjectForm.ObjFrmSendSms.picContinue)
                        ' The refusal comes at Continue, and the screen stays on its introduction
                        ' page.
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("SMS settings are not configured."))
                        Assert.True(ObjectForm.ObjFrmSendSms.tabpageIntro.Visible)
                    End Using

                    ' A minimal template holding only the number placeholder, with the user and
                    ' encrypted password set, is enough to get past Continue.
                    wf_ExecuteStatement("UPDATE SystemSettingsChild SET sscYesNo1 = ?, sscText1 = ?, sscText2 = ?, sscText3 = ? WHERE sspID = ?", True,
                                        "http://127.0.0.1:1/send?mobileno=@mno@", "eqms", ClsEncryptDecrypt.Encrypt("secret"), 6)
                    ' No DialogAnswerer is alive from here on, so these steps must raise no
                    ' message box, which would stay open.
                    main = CType(OpenMainWindow(), frmMainEnterprise)
                    main.tsmMy_UtilitySMS.PerformClick()
                    Dim sms As frmSendSMS = ObjectForm.ObjFrmSendSms
                    RaiseClick(sms.picContinue)
                    sms.btnEnquiryNext.PerformClick()
                    sms.btnCustNext.PerformClick()
                    sms.btnProdNext.PerformClick()
                    sms.btnTypetxtNext.PerformClick()
                    Assert.True(sms.tabpageTypeText.Visible)
                    ' An empty message keeps the screen on the type-text page and is reported
                    ' through the error provider, not a message box.
                    Assert.Equal("Please enter text to SMS.", sms.errProvider.GetError(sms.txtSMSContain))
                Finally
                    TestSetup.CloseForms()
                    RestoreSettings(saved)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub J11_SendMail_TextPreview_ThenHtmlWithAttachment_ToEachCustomer()
        Dim ld_Day As New Date(2031, 4, 20)
        Dim ls_Work As String = NewFolder("j11")
        Dim ls_Outbox As String = Path.Combine(ls_Work, "outbox")
        Dim ls_Html As String = Path.Combine(ls_Work, "offer.html")
        Dim ls_Attachment As String = Path.Combine(ls_Work, "brochure.txt")
        ' The variable's earlier value is kept. Setting it back in Finally, even to Nothing,
        ' removes the test's outbox path.
        Dim ls_Before As String = Environment.GetEnvironmentVariable("EQMS_OUTBOX")
        File.WriteAllText(ls_Html, "<html><body><h1>Offer</h1></body></html>")
        File.WriteAllText(ls_Attachment, "brochure")
        ' The sends are expected as files under this outbox: one draft from Preview in a drafts
        ' folder, and one .txt file for each message sent.
        Environment.SetEnvironmentVariable("EQMS_OUTBOX", ls_Outbox)
        ' The second field holds two addresses separated by a semicolon, and each must get its own
        ' message. The enquiry without an address adds none.
        AddEnquiry("UT J11 Asha", ld_Day, "", "asha@example.com")
        AddEnquiry("UT J11 Bala", ld_Day, "", "bala@example.com;bala2@example.com")
        AddEnquiry("UT J11 No mail", ld_Day, "", "")
        RunOnUiThread(
            Sub()
                Try
                    Dim main As frmMainEnterprise = CType(OpenMainWindow(), frmMainEnterprise)
                    Using dlg As New DialogAnswerer
                        main.tsmMy_UtilityEmail.PerformClick()
                        Dim mail As frmSendMail = MailOfDay(ld_Day)
                        mail.txtSubject.Text = "Diwali offer"
                        mail.txtMsgText.Text = "Plain text offer"
                        ' Preview in plain-text mode is expected to write exactly one draft, in
                        ' plain format.
                        mail.btnPreview.PerformClick()

                        mail.rdbtnHTML.Checked = True
                        ' With FileName set, the answerer types this path into the file dialog the
                        ' Browse button opens and presses its Open button.
                        dlg.FileName = ls_Html
                        mail.btnHTMLFileBrowse.PerformClick()
                        dlg.FileName = ls_Attachment
                        mail.btnAttachBrowse.PerformClick()
                        mail.btnTypetxtNext.PerformClick()
                        Assert.Equal(3, mail.grdCustomerList.Rows.Count)
                        mail.btnMailFinish.PerformClick()
                        Assert.True(mail.tabpageMail.Visible)
                        Assert.Equal("3", mail.lblSuccessCount.Text)
                    End Using
                    ' Single fails unless the drafts folder holds exactly one file.
                    Dim draft As String = File.ReadAllText(Directory.GetFiles(Path.Combine(ls_Outbox, "drafts")).Single())
                    Assert.Contains("BodyFormat: olFormatPlain", draft)
                    Assert.Contains("Plain text offer", draft)
                    Dim sent As String() = Directory.GetFiles(ls_Outbox, "*.txt").Select(Function(f) File.ReadAllText(f)).ToArray()
                    ' Each sent file's "To: " line is cut after its four characters. In ordinal
                    ' order the digit sorts before "@", which puts the "2" address ahead of the
                    ' plain one.
                    Assert.Equal({"asha@example.com", "bala2@example.com", "bala@example.com"},
                                 sent.Select(Function(m) m.Split({vbCrLf, vbLf}, StringSplitOptions.None).First(Function(l) l.StartsWith("To: ")).Substring(4)).OrderBy(Function(a) a, StringComparer.Ordinal).ToArray())
                    Assert.All(sent, Sub(m)
                                         Assert.Contains("Subject: Diwali offer", m)
                                         Assert.Contains("BodyFormat: olFormatHTML", m)
                                         Assert.Contains("<h1>Offer</h1>", m)
                                         ' The eight bytes are the length of the word written to
                                         ' the attachment file.
                                         Assert.Contains("Attachment: brochure.txt (8 bytes)", m)
                                     End Sub)
                Finally
                    TestSetup.CloseForms()
                    Environment.SetEnvironmentVariable("EQMS_OUTBOX", ls_Before)
                    wf_ExecuteStatement("DELETE FROM Enquiry WHERE enqName LIKE ?", "UT J11 %")
                    Directory.Delete(ls_Work, True)
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' My and Organisation SMS (and e-mail) share one window: Organisation > SMS while My SMS is
    ''' open shows the organisation's SMS, and My SMS after it the own one again, in each edition
    ''' window that offers both.
    ''' </summary>
    <Theory>
    <InlineData(1)>
    <InlineData(3)>
    <InlineData(4)>
    Public Sub SmsAndMail_AnItemWhileTheOtherItemsWindowIsOpen_OpensItsOwnList(ByVal Edition As Integer)
        RunOnUiThread(
            Sub()
                Try
                    Dim main As Form = OpenMainWindow(Edition)
                    Using dlg As New DialogAnswerer
                        ' The sequence is My, then Organisation, then My again. Each click must
                        ' reuse the single frmSendSMS window and set LoadSMS to the value listed
                        ' for that item.
                        For Each item As KeyValuePair(Of String, Long) In {New KeyValuePair(Of String, Long)("tsmMy_UtilitySMS", 43), New KeyValuePair(Of String, Long)("tsmOrg_SMS", 35), New KeyValuePair(Of String, Long)("tsmMy_UtilitySMS", 43)}
                            Dim sms As frmSendSMS = Open(Of frmSendSMS)(main, item.Key)
                            Assert.Equal(item.Value, sms.LoadSMS)
                            Assert.Same(ObjectForm.ObjFrmSendSms, Application.OpenForms.OfType(Of frmSendSMS)().Single())
                        Next
                        For Each item As KeyValuePair(Of String, Long) In {New KeyValuePair(Of String, Long)("tsmMy_UtilityEmail", 44), New KeyValuePair(Of String, Long)("tsmOrg_Email", 36), New KeyValuePair(Of String, Long)("tsmMy_UtilityEmail", 44)}
                            Dim mail As frmSendMail = Open(Of frmSendMail)(main, item.Key)
                            Assert.Equal(item.Value, mail.LoadMail)
                            Assert.Same(ObjectForm.ObjFrmSendMail, Application.OpenForms.OfType(Of frmSendMail)().Single())
                        Next
                        ' Switching lists this way must raise no message box.
                        Assert.Empty(dlg.Seen)
                    End Using
                Finally
                    TestSetup.CloseForms()
                End Try
            End Sub)
    End Sub

    ''' <summary>Edition 3's My > Utility > Email lists the signed-in employee's enquiries only.</summary>
    <Fact>
    Public Sub J11_SendMail_FromMyMenuInEdition3_ListsOnlyOwnEnquiries()
        Dim ld_Day As New Date(2021, 4, 21)
        AddEnquiry("UT J11 Own", ld_Day, "", "own@example.com")
        AddEnquiry("UT J11 Own 2", ld_Day, "", "own2@example.com")
        ' This enquiry belongs to employee 2, while the sign-in is as employee 1. The My menu's
        ' list must leave it out.
        wf_ExecuteStatement("INSERT INTO Enquiry (enqDate, empID, enqName, enqMoblie, enqEmail, enqStatus_syscID) VALUES (?, 2, ?, '', ?, 0)", ld_Day, "UT J11 Others", "others@example.com")
        RunOnUiThread(
            Sub()
                Try
                    ' Edition 3's main window is frmMainProfessional.
                    Dim main As frmMainProfessional = CType(OpenMainWindow(3), frmMainProfessional)
                    Using dlg As New DialogAnswerer
                        main.tsmMy_UtilityEmail.PerformClick()
                        Dim mail As frmSendMail = MailOfDay(ld_Day)
                        mail.txtSubject.Text = "Offer"
                        mail.txtMsgText.Text = "Plain text offer"
                        mail.btnTypetxtNext.PerformClick()
                        ' Names are sorted before comparing, so the grid's own order does not
                        ' matter here.
                        Assert.Equal({"UT J11 Own", "UT J11 Own 2"}, mail.grdCustomerList.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Customer Name").Value)).OrderBy(Function(n) n).ToArray())
                        ' Remove takes the customer the sorted grid shows as current.
                        mail.grdCustomerList.Sort(mail.grdCustomerList.Columns("Customer Name"), System.ComponentModel.ListSortDirection.Descending)
                        ' After the descending sort, row 0 shows "UT J11 Own 2" and row 1 shows
                        ' "UT J11 Own". Remove must take row 1, which leaves only "UT J11 Own 2".
                        mail.grdCustomerList.CurrentCell = mail.grdCustomerList.Rows(1).Cells("Customer Name")
                        mail.btnRemove.PerformClick()
                        Assert.Equal({"UT J11 Own 2"}, mail.grdCustomerList.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Customer Name").Value)).ToArray())
                    End Using
                Finally
                    TestSetup.CloseForms()
                    wf_ExecuteStatement("DELETE FROM Enquiry WHERE enqName LIKE ?", "UT J11 %")
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub J12_UploadEnquiry_SavesTheRowsOfTheGrid()
        ' Edition 4 runs without a licence (type 0), where the save stays refused (next test); the
        ' Professional window's SQL edition is licence type 3.
        RunOnUiThread(
            Sub()
                Try
                    Dim main As frmMainProfessional = CType(OpenMainWindow(3), frmMainProfessional)
                    Using dlg As New DialogAnswerer
                        main.tsmOrg_Upload_Enquiry.PerformClick()
                        Dim up As frmUploadEnquiry = ObjectForm.ObjFrmUploadEnquiry
                        ' The list index of the employee named Admin is looked up by its row's
                        ' empName.
                        up.cboEmployee.SelectedIndex = up.cboEmployee.Items.Cast(Of DataRowView)().ToList().FindIndex(Function(r) CStr(r("empName")) = "Admin")
                        ' Setting SelectedIndex in code raises no SelectionChangeCommitted, so the
                        ' form's handler is run directly.
                        Invoke(up, "cboEmployee_SelectionChangeCommitted", Nothing, EventArgs.Empty)
                        Dim sheet As DataTable = NewSheet("EnquiryDate", "CustomerName", "ContactPersonName", "Address", "TelephoneNo", "MobileNo",
                                                       "Email", "Website", "EnquiryRemarks", "NextFollowupDate", "NextFollowupRemarks")
                        ' The first row fills every column. The second has only a date and a name,
                        ' with DBNull elsewhere.
                        sheet.Rows.Add(New Date(2031, 5, 2), "UT J12 Asha", "Asha", "1 Road", "011", "9811111111", "asha@example.com", "asha.example", "wants 2", New Date(2031, 5, 9), "call")
                        sheet.Rows.Add(New Date(2031, 5, 3), "UT J12 Bala", DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value)
                        SaveUpload(up, "ds_Enquiry", up.grdEnquiry, sheet, up.btnSave, dlg)
                    End Using
                    Dim rows As DataTable = wf_FillStatement("SELECT enqName, enqDate, enqMoblie, enqNextFupDate, empID FROM Enquiry WHERE enqName LIKE ? ORDER BY enqName", "UT J12 %")
                    Assert.Equal(2, rows.Rows.Count)
                    Assert.Equal(New Date(2031, 5, 2), CDate(rows.Rows(0)("enqDate")).Date)
                    Assert.Equal("9811111111", CStr(rows.Rows(0)("enqMoblie")))
                    Assert.Equal(New Date(2031, 5, 9), CDate(rows.Rows(0)("enqNextFupDate")).Date)
                    ' The saved rows carry the employee chosen in the combo.
                    Assert.Equal(1, CInt(rows.Rows(0)("empID")))
                    ' Ordered by name, row 1 is the one with no follow-up date in the sheet, and
                    ' it must be saved with today's date.
                    Assert.Equal(Date.Today, CDate(rows.Rows(1)("enqNextFupDate")).Date)
                Finally
                    TestSetup.CloseForms()
                    wf_ExecuteStatement("DELETE FROM Enquiry WHERE enqName LIKE ?", "UT J12 %")
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub UploadEnquiry_WithoutALicence_TheSaveStaysRefused()
        RunOnUiThread(
            Sub()
                Try
                    Dim main As frmMainEnterprise = CType(OpenMainWindow(), frmMainEnterprise)
                    Using dlg As New DialogAnswerer
                        main.tsmMy_UploadEnquiry.PerformClick()
                        Dim up As frmUploadEnquiry = ObjectForm.ObjFrmUploadEnquiry
                        Dim sheet As DataTable = NewSheet("EnquiryDate", "CustomerName")
                        sheet.Rows.Add(New Date(2031, 5, 2), "UT J12 Trial")
                        ' Save is expected to stop at the trial message instead of the
                        ' import-complete message.
                        SaveUpload(up, "ds_Enquiry", up.grdEnquiry, sheet, up.btnSave, dlg, "This is Trial Edition")
                    End Using
                    Assert.Equal(0, wf_FillStatement("SELECT enqID FROM Enquiry WHERE enqName = ?", "UT J12 Trial").Rows.Count)
                Finally
                    TestSetup.CloseForms()
                    ' The cleanup runs even though no row is expected, in case the refusal did not
                    ' hold.
                    wf_ExecuteStatement("DELETE FROM Enquiry WHERE enqName = ?", "UT J12 Trial")
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub J13_UploadCustomer_SavesTheRowsOfTheGrid()
        RunOnUiThread(
            Sub()
                Try
                    Dim main As frmMainEnterprise = CType(OpenMainWindow(), frmMainEnterprise)
                    Using dlg As New DialogAnswerer
                        main.tsmOrg_Upload_Customer.PerformClick()
                        Dim up As frmUploadCustomer = ObjectForm.ObjFrmUploadCustomer
                        Dim sheet As DataTable = NewSheet("CustomerName", "CustomerAddress", "CustomerTelNo", "CustomerMobileNo", "CustomerEmail", "CustomerWebsite")
                        ' Six customers are made, each with a DBNull website.
                        For i As Integer = 1 To 6
                            sheet.Rows.Add("UT J13 Cust " & i, "Road " & i, "011", "98" & i, "c" & i & "@example.com", DBNull.Value)
                        Next
                        SaveUpload(up, "ds_Customer", up.grdCustomer, sheet, up.btnSave, dlg)
                    End Using
                    Dim rows As DataTable = wf_FillStatement("SELECT cusName, cusAddress, cusEmail, cusWebsite FROM Customer WHERE cusName LIKE ? ORDER BY cusName", "UT J13 %")
                    Assert.Equal(6, rows.Rows.Count)
                    ' ORDER BY cusName puts "Cust 6" at index 5, the last row.
                    Assert.Equal("Road 6", CStr(rows.Rows(5)("cusAddress")))
                    ' The DBNull website is expected to be saved as an empty string.
                    Assert.Equal("", CStr(rows.Rows(5)("cusWebsite")))
                Finally
                    TestSetup.CloseForms()
                    wf_ExecuteStatement("DELETE FROM Customer WHERE cusName LIKE ?", "UT J13 %")
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub J14_UploadProduct_SavesTheRowsOfTheGrid()
        RunOnUiThread(
            Sub()
                Try
                    Dim main As frmMainEnterprise = CType(OpenMainWindow(), frmMainEnterprise)
                    Using dlg As New DialogAnswerer
                        main.tsmOrg_Upload_Product.PerformClick()
                        ' The product upload screen held in ObjFrmUploadProduct has the type
                        ' lblWarining.
                        Dim up As lblWarining = ObjectForm.ObjFrmUploadProduct
                        Dim sheet As DataTable = NewSheet("ProductName", "ProductCode", "ProductDescription", "ProductPrice")
                        sheet.Rows.Add("UT J14 Pump", "P-1", "Water pump", 1250.5)
                        sheet.Rows.Add("UT J14 Valve", "V-2", DBNull.Value, DBNull.Value)
                        SaveUpload(up, "ds_Product", up.grdProduct, sheet, up.btnSave, dlg)
                    End Using
                    ' By name, "Pump" sorts before "Valve", so row 0 is the priced product.
                    Dim rows As DataTable = wf_FillStatement("SELECT ProdName, ProdCode, ProdPrice FROM Product WHERE ProdName LIKE ? ORDER BY ProdName", "UT J14 %")
                    Assert.Equal(2, rows.Rows.Count)
                    Assert.Equal(1250.5, CDbl(rows.Rows(0)("ProdPrice")))
                    ' The product with no price in the sheet is expected to be saved at zero.
                    Assert.Equal(0.0, CDbl(rows.Rows(1)("ProdPrice")))
                Finally
                    TestSetup.CloseForms()
                    wf_ExecuteStatement("DELETE FROM Product WHERE ProdName LIKE ?", "UT J14 %")
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub J15_UploadParameter_SavesTheRowsUnderTheChosenType()
        RunOnUiThread(
            Sub()
                Try
                    Dim main As frmMainEnterprise = CType(OpenMainWindow(), frmMainEnterprise)
                    Using dlg As New DialogAnswerer
                        main.tsmOrg_Upload_Parameter.PerformClick()
                        Dim up As frmUploadParameter = ObjectForm.ObjFrmUploadParameter
                        ' The parameter type with usrpID 2 is chosen, and every uploaded row must
                        ' be saved under it.
                        up.cboParameterType.SelectedValue = up.cboParameterType.Items.Cast(Of DataRowView)().First(Function(r) CInt(r("usrpID")) = 2)("usrpID")
                        up.txtSelectFileName.Text = "Parameter.xls"
                        Dim sheet As DataTable = NewSheet("Parameter")
                        sheet.Rows.Add("UT J15 Trade fair")
                        sheet.Rows.Add("UT J15 Web site")
                        ' ds_Prarameter is the private field name as the form spells it.
                        SaveUpload(up, "ds_Prarameter", up.grdParameter, sheet, up.btnSave, dlg)
                    End Using
                    Dim rows As DataTable = wf_FillStatement("SELECT usrpID FROM usrChild WHERE usrcName LIKE ?", "UT J15 %")
                    Assert.Equal(2, rows.Rows.Count)
                    Assert.All(rows.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal(2, CInt(r("usrpID"))))
                Finally
                    TestSetup.CloseForms()
                    wf_ExecuteStatement("DELETE FROM usrChild WHERE usrcName LIKE ?", "UT J15 %")
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub UploadFormat_CopiesEachTemplate_WhoseHeaderItsUploadAccepts()
        Dim ls_Work As String = NewFolder("format")
        RunOnUiThread(
            Sub()
                ' The templates go to C:\Temp\EQMS, relative here.
                Dim ls_Cwd As String = Environment.CurrentDirectory
                Environment.CurrentDirectory = ls_Work
                Try
                    Dim main As frmMainEnterprise = CType(OpenMainWindow(), frmMainEnterprise)
                    Using dlg As New DialogAnswerer
                        ' All four upload screens are opened first, so the ObjectForm fields read
                        ' in the array below are set.
                        main.tsmOrg_Upload_Enquiry.PerformClick()
                        main.tsmOrg_Upload_Customer.PerformClick()
                        main.tsmOrg_Upload_Product.PerformClick()
                        main.tsmOrg_Upload_Parameter.PerformClick()
                        ' Each entry holds a screen, its format button and the template file name
                        ' it writes, spelled as the code expects.
                        For Each pair As Object() In {New Object() {ObjectForm.ObjFrmUploadEnquiry, ObjectForm.ObjFrmUploadEnquiry.btnuploadformat, "Enquiry Format.xls"},
                                                      New Object() {ObjectForm.ObjFrmUploadCustomer, ObjectForm.ObjFrmUploadCustomer.btnuploadformat, "Cusotmer Format.xls"},
                                                      New Object() {ObjectForm.ObjFrmUploadProduct, ObjectForm.ObjFrmUploadProduct.btnuploadformat, "Product Format.xls"},
                                                      New Object() {ObjectForm.ObjFrmUploadParameter, ObjectForm.ObjFrmUploadParameter.btnuploadformat, "Parameter Format.xls"}}
                            ' Pressed twice: the second press replaces the first copy.
                            CType(pair(1), ToolStripButton).PerformClick()
                            CType(pair(1), ToolStripButton).PerformClick()
                            ' The second press must overwrite the copy quietly, with no "already
                            ' exists" message.
                            Assert.DoesNotContain(dlg.Seen, Function(t) t.Contains("already exists"))
                            ' On Mono, "C:" is an ordinary folder name, so the absolute Windows
                            ' path ends up inside the work folder.
                            Dim copy As String = Path.Combine(ls_Work, "C:", "Temp", "EQMS", CStr(pair(2)))
                            Assert.True(File.Exists(copy), copy)
                            ' The screen's private header check is run on the copied template, and
                            ' it must accept the template it gave out.
                            Assert.True(CBool(pair(0).GetType().GetMethod("wf_HeaderValidation", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(pair(0), New Object() {copy})), CStr(pair(2)))
                        Next
                    End Using
                Finally
                    TestSetup.CloseForms()
                    Environment.CurrentDirectory = ls_Cwd
                    Directory.Delete(ls_Work, True)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ControlPanel_ShowsTheSavedPasswordDecrypted_AndRefusesAnFtpUrlEndingInSlash()
        Dim saved As DataTable = SaveSettings()
        ' Only the row with sspID 3 is changed: URL, user and encrypted password.
        wf_ExecuteStatement("UPDATE SystemSettingsChild SET sscText1 = ?, sscText2 = ?, sscText3 = ? WHERE sspID = ?",
                            "ftp://127.0.0.1:2121", "eqms", ClsEncryptDecrypt.Encrypt("pw"), 3)
        RunOnUiThread(
            Sub()
                Try
                    Using dlg As New DialogAnswerer
                        ' The panel is opened directly with Show, not through the main window, so
                        ' its buttons are pressed without a modal loop.
                        Dim p As New frmFTPControlPanel
                        p.Show()
                        Dim site As clsControlBind = CType(p.pgFTPSettings.SelectedObject, clsControlBind)
                        ' The stored password is expected to show decrypted in the property grid.
                        Assert.Equal("pw", site.Password)
                        site.URL = "ftp://127.0.0.1:2121/"
                        p.btnSave.PerformClick()
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("Invalid URL please remove extra / from the end of the URL"))
                    End Using
                    ' The refused save must leave the stored URL without the trailing slash.
                    Assert.Equal("ftp://127.0.0.1:2121", CStr(Scalar("SELECT sscText1 FROM SystemSettingsChild WHERE sspID = ?", 3)))
                Finally
                    TestSetup.CloseForms()
                    RestoreSettings(saved)
                End Try
            End Sub)
    End Sub

#Region "Helpers"

    Private Shared Function NewFolder(ByVal Name As String) As String
        ' The eight-character stamp keeps reruns and parallel runs from sharing a folder.
        Dim ls_Dir As String = Path.Combine(Path.GetTempPath(), "eqms-" & Name & "-" & Stamp())
        Directory.CreateDirectory(ls_Dir)
        Return ls_Dir
    End Function

    Private Shared Sub AddEnquiry(ByVal Name As String, ByVal Day As Date, ByVal Mobile As String, ByVal Email As String)
        ' Every enquiry is owned by employee 1, the signed-in one, with status 0.
        wf_ExecuteStatement("INSERT INTO Enquiry (enqDate, empID, enqName, enqMoblie, enqEmail, enqStatus_syscID) VALUES (?, 1, ?, ?, ?, 0)", Day, Name, Mobile, Email)
    End Sub

    ''' <summary>The open Send Mail screen taken to its message page for the enquiries of Day.</summary>
    Private Shared Function MailOfDay(ByVal Day As Date) As frmSendMail
        Dim mail As frmSendMail = ObjectForm.ObjFrmSendMail
        ' From the introduction page, the date filter is set to Day and the screen is stepped
        ' through the enquiry, customer and product pages.
        RaiseClick(mail.picContinue)
        mail.dtpFromDt.Value = Day : mail.dtpFromDt.Checked = True
        mail.dtpToDate.Value = Day : mail.dtpToDate.Checked = True
        mail.btnEnquiryNext.PerformClick()
        mail.btnCustNext.PerformClick()
        mail.btnProdNext.PerformClick()
        Return mail
    End Function

    ' A PictureBox has no PerformClick: raise its Click as a mouse click does.
    Private Shared Sub RaiseClick(ByVal Target As Control)
        ' OnClick is protected, so it is found on Control with NonPublic binding and raises the
        ' same Click a mouse click would.
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Target, New Object() {EventArgs.Empty})
    End Sub

    ' The table the Jet read of Sheet1 fills: one column per header, as text unless set later.
    Private Shared Function NewSheet(ByVal ParamArray Heads() As String) As DataTable
        ' The table is named "sheet1" because SaveUpload binds the grid with that DataMember.
        Dim dt As New DataTable("sheet1")
        For Each ls_Head As String In Heads
            ' Object columns let each cell keep the date, number, string or DBNull it is given.
            dt.Columns.Add(ls_Head, GetType(Object))
        Next
        Return dt
    End Function

    ' What the upload's read leaves (the sheet in the form's DataSet, shown in the grid, Save
    ' enabled), then Save; waits for the timer's batches to end with Expected.
    Private Shared Sub SaveUpload(ByVal Upload As Form, ByVal DataSetField As String, ByVal Grid As DataGridView, ByVal Rows As DataTable,
                                  ByVal Save As ToolStripButton, ByVal Dlg As DialogAnswerer, Optional ByVal Expected As String = "The Import Is Complete.")
        Dim ds As New DataSet
        ' AcceptChanges leaves the rows Unchanged, as a DataAdapter fill does by default.
        Rows.AcceptChanges()
        ' A DataTable can belong to only one DataSet, so each call needs a table that NewSheet has
        ' just made.
        ds.Tables.Add(Rows)
        ' The read's private DataSet field is replaced by reflection, so Save works on these rows.
        Upload.GetType().GetField(DataSetField, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(Upload, ds)
        Grid.DataSource = ds
        Grid.DataMember = "sheet1"
        Save.Enabled = True
        Save.PerformClick()
        ' Save works in batches on a timer. Pumping messages for up to 30 seconds lets those ticks
        ' and the answerer's ticks run until the expected message is seen.
        Dim until As Date = Now.AddSeconds(30)
        Do While Not Dlg.Seen.Any(Function(t) t.Contains(Expected)) AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        ' If the deadline passed first, this assertion fails and reports what Seen holds.
        Assert.Contains(Dlg.Seen, Function(t) t.Contains(Expected))
    End Sub

    ' SmsGateway.exe (beside the tests) on a free Port, logging to LogFile.
    Private Shared Function StartGateway(ByVal LogFile As String, ByVal Work As String, ByRef Port As Integer) As Process
        ' Port 0 lets the system pick a free port. The listener is stopped at once so the gateway
        ' can bind to it.
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SmsGateway.exe")
        ' The gateway executable is started through mono, with its path and log path quoted in
        ' case they contain spaces.
        Dim psi As New ProcessStartInfo("mono", """" & exe & """ --port " & Port & " --log """ & LogFile & """")
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.WorkingDirectory = Work
        Dim gateway As Process = Process.Start(psi)
        Dim until As Date = Now.AddSeconds(15)
        ' The loop tries to connect every 200 milliseconds. Once the 15-second deadline passes,
        ' the When filter lets the SocketException escape and fail the test.
        Do
            Try
                Using client As New Sockets.TcpClient("127.0.0.1", Port)
                End Using
                Exit Do
            Catch ex As Sockets.SocketException When Now < until
                Threading.Thread.Sleep(200)
            End Try
        Loop
        Return gateway
    End Function

#End Region

End Class
