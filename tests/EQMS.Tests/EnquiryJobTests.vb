' The enquiry jobs run from frmMainEnterprise's menus as a user would: J2 enquiry
' entry on both screens, My > Enquiry / Lead (frmMyNewEnquiry) and Organization > Enquiry / Lead
' (frmNewEnquiry): a customer picked (frmEnquiryCustomer), two product lines
' (frmEnquiryProductDetail), a DMS and an FTP attachment (frmEnqAttachment) and a link (frmEnqLink),
' saved, found by Search, edited (a line and another FTP file), the attachment opened, deleted; J3
' follow-up (frmFollowUp): a follow-up with a next date and Remind me added, edited and deleted
' (frmFollowupDetails), enquiry type and closure date changed (frmChangeEnquiryType,
' frmChangeClosureDate), a DMS and an FTP attachment and a link added (frmFollowupAttacment,
' frmFollowupLink); then the rules they rest on. The DMS and FTP settings are the control panel's
' rows (SystemSettingsChild), read at sign-in; the FTP site is the one tests/run.sh starts; each
' test makes its own rows with a unique stamp and puts the settings back.
Imports System.Linq
Imports System.Windows.Forms
Imports Xunit
Imports EQMS

''' <summary>
''' These facts run the enquiry and follow-up screens end to end against the database, a DMS folder
''' and the FTP site. Every fact wraps its work in WithDms, which writes the INI, keeps the
''' control-panel rows, creates the Seed rows and switches DMS, FTP and links on; in Finally it
''' restores the settings and removes the seed. The facts that save enquiries from the screens also
''' nest WithFewEnquiries, which empties Enquiry and puts its rows back afterwards. Dialogs are
''' scripted by handing their steps to Drive before the click that opens them. The Database
''' collection keeps these facts from running in parallel with the rest of that collection.
''' </summary>
<Collection("Database")>
Public Class EnquiryJobTests

    <Fact>
    Public Sub J2_MyEnquiry_SavedWithCustomerLinesAttachmentLink_Searched_Edited_Opened_Deleted()
        ' Both enquiry screens run the same path; only the menu item and the field name of the
        ' results grid differ.
        RunEnquiryJob(Of frmMyNewEnquiry)("tsmMyEnquiry", "grdMyEnquiry")
    End Sub

    <Fact>
    Public Sub J2_OrganizationEnquiry_SavedWithCustomerLinesAttachmentLink_Searched_Edited_Opened_Deleted()
        RunEnquiryJob(Of frmNewEnquiry)("tsmOrg_Enquiry", "grdNewEnquiry")
    End Sub

    <Fact>
    Public Sub J3_FollowUp_AddedEditedDeleted_TypeAndClosureChanged_AttachmentAndLinkAdded()
        ' Here the Seed only makes its folders. Its database rows are made inside WithDms, after
        ' the INI is written.
        Dim s As String = Stamp()
        Dim data As New Seed(s)
        WithDms(data,
            Sub()
                RunOnUiThread(
                    Sub()
                        ' The enquiry is made due today with type TypeA, so it appears in the
                        ' pending list without Show All.
                        Dim enqID As Integer = data.Enquiry("UT Fup " & s, data.TypeA)
                        Dim main As Form = OpenMainWindow()
                        Dim fu As frmFollowUp = Open(Of frmFollowUp)(main, "tsmMy_Followup")
                        Using dlg As New DialogAnswerer
                            ' The enquiry is due (next follow-up today), so it is in the pending list.
                            ClickRow(fu, fu.grdEnquiry, "grdEnquiry_CellClick", enqID)
                            Assert.Equal("UT Fup " & s, fu.txtName.Text)

                            ' Add: a call, next follow-up tomorrow 10:30 with Remind me 1 hour before.
                            Dim nextDate As Date = Today.AddDays(1)
                            ' Drive receives the dialog's steps before the Add click that shows
                            ' the dialog. The steps end with Save.
                            Drive(Of frmFollowupDetails)(dlg,
                                Sub(d)
                                    d.cboFupType.SelectedValue = data.CallType
                                    d.txtFupRemarks.Text = "asked for a demo"
                                    d.dtpNextFupDate.Value = nextDate
                                    ' 10.5 hours after midnight sets 10:30, the time that Edit is
                                    ' later checked to show.
                                    d.dtpNextFupTime.Value = Today.AddHours(10.5)
                                    d.txtNextFupRemarks.Text = "demo visit"
                                    d.chkRemindme.Checked = True
                                    d.cboRemindBefore.SelectedValue = CInt(RemindBefore.OneHour)
                                    d.btnSave.PerformClick()
                                End Sub)
                            fu.btnFupAdd.PerformClick()
                            Application.DoEvents()
                            ' The follow-up is looked up by enquiry alone, because this enquiry
                            ' has no other follow-up yet.
                            Dim fupID As Integer = CInt(Scalar("SELECT fupID FROM Followup WHERE enqID = ?", enqID))
                            Assert.Equal(data.CallType, CInt(Scalar("SELECT fupType_usrcID FROM Followup WHERE fupID = ?", fupID)))
                            Assert.Equal(nextDate, CDate(Scalar("SELECT enqNextFupDate FROM Enquiry WHERE enqID = ?", enqID)))
                            Assert.True(CBool(Scalar("SELECT enqIsReminderNeeded FROM Enquiry WHERE enqID = ?", enqID)))
                            ' The next date at 10:30, less one hour, is 09:30 on that date, that
                            ' is, nextDate plus 9.5 hours.
                            Assert.Equal(nextDate.AddHours(9.5), CDate(Scalar("SELECT enqRemindOn FROM Enquiry WHERE enqID = ?", enqID)))

                            ' Not due any more, it is listed under Show All; Edit shows the saved values.
                            fu.ChkShowAll.Checked = True
                            Application.DoEvents()
                            ClickRow(fu, fu.grdEnquiry, "grdEnquiry_CellClick", enqID)
                            ' Edit acts on the current row of the follow-up grid; row 0 is the
                            ' only follow-up.
                            CurrentRow(fu.grdFollowUp, 0)
                            ' These values are captured while the dialog is open and asserted
                            ' after the Edit click returns.
                            Dim shownType As Object = Nothing, shownTime As Date, shownBefore As Object = Nothing
                            Drive(Of frmFollowupDetails)(dlg,
                                Sub(d)
                                    shownType = d.cboFupType.SelectedValue
                                    shownTime = d.dtpNextFupTime.Value
                                    shownBefore = d.cboRemindBefore.SelectedValue
                                    d.cboFupType.SelectedValue = data.VisitType
                                    d.txtFupRemarks.Text = "demo booked"
                                    d.txtNextFupRemarks.Text = "Ivy's visit"
                                    d.btnSave.PerformClick()
                                End Sub)
                            fu.btnFupEdit.PerformClick()
                            Application.DoEvents()
                            Assert.Equal(data.CallType, CInt(shownType))
                            Assert.Equal(New TimeSpan(10, 30, 0), shownTime.TimeOfDay)
                            Assert.Equal(CInt(RemindBefore.OneHour), CInt(shownBefore))
                            Assert.Equal(data.VisitType, CInt(Scalar("SELECT fupType_usrcID FROM Followup WHERE fupID = ?", fupID)))
                            Assert.Equal("demo booked", Scalar("SELECT fupRemarks FROM Followup WHERE fupID = ?", fupID))
                            ' The list shows the next remarks as typed, not as escaped for SQL.
                            Assert.Equal("Ivy's visit", CStr(ObjectForm.dt_followup.Rows.Find(enqID)("Next Followup Remarks")))

                            ' The grid's context menu: enquiry type, closure date, attachment, link.
                            ClickRow(fu, fu.grdEnquiry, "grdEnquiry_CellClick", enqID)
                            Drive(Of frmChangeEnquiryType)(dlg,
                                Sub(d)
                                    d.cboEnquiryType.SelectedValue = data.TypeB
                                    d.btnSave.PerformClick()
                                End Sub)
                            fu.ChangeEnquiryTypeToolStripMenuItem.PerformClick()
                            Application.DoEvents()
                            ' The type moves from TypeA to TypeB, both enquiry types made by
                            ' Seed.Create.
                            Assert.Equal(data.TypeB, CInt(Scalar("SELECT enqType_usrcID FROM Enquiry WHERE enqID = ?", enqID)))

                            ClickRow(fu, fu.grdEnquiry, "grdEnquiry_CellClick", enqID)
                            ' Twenty days ahead, at midnight; the assertion compares the whole
                            ' stored value with this date.
                            Dim closure As Date = Today.AddDays(20)
                            Drive(Of frmChangeClosureDate)(dlg,
                                Sub(d)
                                    d.dtpClosureDate.Value = closure
                                    d.btnSave.PerformClick()
                                End Sub)
                            fu.ChangeClosureTypeToolStripMenuItem.PerformClick()
                            Application.DoEvents()
                            Assert.Equal(closure, CDate(Scalar("SELECT enqClosureDate FROM Enquiry WHERE enqID = ?", enqID)))

                            ' The file holds UT, its name and the stamp, and sits in the seed
                            ' folder, outside the DMS folder it is copied into.
                            Dim file As String = data.File("quote")
                            Drive(Of frmFollowupAttacment)(dlg,
                                Sub(d)
                                    d.txtFileName.Text = file
                                    d.cboAttachmentType.SelectedValue = data.DocType
                                    d.btnSave.PerformClick()
                                End Sub)
                            fu.AddAttachmentToolStripMenuItem.PerformClick()
                            Application.DoEvents()
                            ' Stored under its file name and copied into the enquiry's DMS folder.
                            Assert.Equal(data.DocType, CInt(Scalar("SELECT eaType_usrcID FROM EnquiryAttachment WHERE enqID = ? AND eaFileName = ?", enqID, Path.GetFileName(file))))
                            Assert.True(IO.File.Exists(data.DmsFile(enqID, file)))

                            ' An FTP attachment: its folders made on the site and the file uploaded.
                            Dim terms As String = data.File("terms")
                            ' No document type is picked for the FTP file; only its path is typed.
                            Drive(Of frmFollowupAttacment)(dlg,
                                Sub(d)
                                    d.txtFileName.Text = terms
                                    d.btnSave.PerformClick()
                                End Sub)
                            fu.tsmAddFTPFile_contextmenu.PerformClick()
                            Application.DoEvents()
                            ' FtpText downloads the uploaded copy, whose text must be the one
                            ' Seed.File wrote.
                            Assert.Equal("UT terms " & s, FtpText(enqID, terms))

                            Drive(Of frmFollowupLink)(dlg,
                                Sub(d)
                                    d.txtFilePath.Text = "http://www.example.test/spec-" & s
                                    d.btnOK.PerformClick()
                                End Sub)
                            fu.AddLinkToolStripMenuItem.PerformClick()
                            Application.DoEvents()
                            ' The link's stored file name is the last segment of the typed path.
                            Assert.Equal("spec-" & s, Scalar("SELECT elFileName FROM EnquiryLink WHERE enqID = ?", enqID))

                            ' Delete the follow-up.
                            CurrentRow(fu.grdFollowUp, 0)
                            fu.btnFupDelete.PerformClick()
                            Application.DoEvents()
                            Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM Followup WHERE enqID = ?", enqID)))
                        End Using
                        Forget()
                    End Sub)
            End Sub)
    End Sub

    ''' <summary>
    ''' A follow-up attachment whose file cannot be copied into the DMS folder (its path mistyped)
    ''' leaves no row and is not reported saved.
    ''' </summary>
    <Fact>
    Public Sub J3_FollowUpAttachment_ThatCannotBeCopied_LeavesNoRow()
        Dim s As String = Stamp()
        Dim data As New Seed(s)
        WithDms(data,
            Sub()
                RunOnUiThread(
                    Sub()
                        Dim enqID As Integer = data.Enquiry("UT Fup " & s, data.TypeA)
                        Dim fu As frmFollowUp = Open(Of frmFollowUp)(OpenMainWindow(), "tsmMy_Followup")
                        Using dlg As New DialogAnswerer
                            ClickRow(fu, fu.grdEnquiry, "grdEnquiry_CellClick", enqID)
                            Drive(Of frmFollowupAttacment)(dlg,
                                Sub(d)
                                    ' A path under the seed folder where no file exists, so the
                                    ' copy into the DMS folder has nothing to copy.
                                    d.txtFileName.Text = Path.Combine(data.Dir, "no such quote.txt")
                                    d.btnSave.PerformClick()
                                    ' If Save left the dialog up, Close ends it so that the menu
                                    ' click that opened it returns.
                                    If d.Visible Then d.btnClose.PerformClick()
                                End Sub)
                            fu.AddAttachmentToolStripMenuItem.PerformClick()
                            Application.DoEvents()
                            ' There must be no success message, and there must be a message naming
                            ' the missing file.
                            Assert.DoesNotContain(dlg.Seen, Function(t) t.Contains("Record Saved"))
                            Assert.Contains(dlg.Seen, Function(t) t.Contains("no such quote.txt"))
                        End Using
                        ' The enquiry had no attachment rows before, so any row here would have
                        ' come from this Save.
                        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM EnquiryAttachment WHERE enqID = ?", enqID)))
                        Forget()
                    End Sub)
            End Sub)
    End Sub

    ''' <summary>
    ''' A follow-up FTP attachment (Add Attachment(S)) while FTP is off is neither uploaded nor
    ''' reported saved: switched off after the follow-up screen opened (the control panel's
    ''' Attachment(S) > Disable sets FTPEnable), or off from the sign-in (the screen then opens the
    ''' dialog without its table, which Save reports rather than failing unhandled).
    ''' </summary>
    <Fact>
    Public Sub J3_FollowUpFtpAttachment_WithFtpOff_IsNotReportedSaved()
        Dim s As String = Stamp()
        Dim data As New Seed(s)
        WithDms(data,
            Sub()
                RunOnUiThread(
                    Sub()
                        Dim enqID As Integer = data.Enquiry("UT Fup " & s, data.TypeA)
                        Dim terms As String = data.File("terms")
                        Dim fu As frmFollowUp = Open(Of frmFollowUp)(OpenMainWindow(), "tsmMy_Followup")
                        Using dlg As New DialogAnswerer
                            ClickRow(fu, fu.grdEnquiry, "grdEnquiry_CellClick", enqID)
                            ' This is set after the screen and the enquiry are loaded, so the menu
                            ' and the dialog come from a session where FTP was on.
                            BasCommon.FTPEnable = False
                            Drive(Of frmFollowupAttacment)(dlg,
                                Sub(d)
                                    d.txtFileName.Text = terms
                                    d.btnSave.PerformClick()
                                    If d.Visible Then d.btnClose.PerformClick()
                                End Sub)
                            fu.tsmAddFTPFile_contextmenu.PerformClick()
                            Application.DoEvents()
                            Assert.DoesNotContain(dlg.Seen, Function(t) t.Contains("Record Saved"))
                            Assert.Contains(dlg.Seen, Function(t) t.Contains("Please Check Attachment's Setting"))
                        End Using
                        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM EnquiryFTP WHERE enqID = ?", enqID)))

                        ' Second case: the FTP flag column is cleared in the database and the main
                        ' window is opened again, so sign-in loads FTPEnable as False.
                        ' RestoreSettings in WithDms puts the row back.
                        wf_ExecuteStatement("UPDATE SystemSettingsChild SET sscYesNo2 = 0 WHERE sspID = 1")
                        fu = Open(Of frmFollowUp)(OpenMainWindow(), "tsmMy_Followup")
                        Assert.False(BasCommon.FTPEnable)
                        Using dlg As New DialogAnswerer
                            ClickRow(fu, fu.grdEnquiry, "grdEnquiry_CellClick", enqID)
                            ' The menu item is still offered while FTP is off, so the dialog can
                            ' still be reached.
                            Assert.True(fu.tsmAddFTPFile_contextmenu.Available)
                            Drive(Of frmFollowupAttacment)(dlg,
                                Sub(d)
                                    d.txtFileName.Text = terms
                                    d.btnSave.PerformClick()
                                    If d.Visible Then d.btnClose.PerformClick()
                                End Sub)
                            fu.tsmAddFTPFile_contextmenu.PerformClick()
                            Application.DoEvents()
                            ' Neither an unhandled-handler report nor a success message may
                            ' appear; the answerer must record one of the program's own EQMS
                            ' message boxes instead.
                            Assert.DoesNotContain(dlg.Seen, Function(t) t.Contains("handler failed") OrElse t.Contains("Record Saved"))
                            Assert.Contains(dlg.Seen, Function(t) t.StartsWith("MessageBoxForm: EQMS"))
                        End Using
                        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM EnquiryFTP WHERE enqID = ?", enqID)))
                        ' Nothing reached the site under the enquiry's folder either.
                        Assert.False(FtpExists("/EQMS_DMS/Enquiry/" & enqID & "/" & Path.GetFileName(terms)))
                        Forget()
                    End Sub)
            End Sub)
    End Sub

    ''' <summary>
    ''' An FTP attachment that another program has open (here held open for reading) is uploaded
    ''' from each screen that uploads: Follow-up, My Enquiry and Organization Enquiry.
    ''' </summary>
    <Fact>
    Public Sub FtpAttachment_OfAFileAnotherProgramHasOpen_IsUploaded()
        Dim s As String = Stamp()
        Dim data As New Seed(s)
        WithDms(data,
            Sub()
                WithFewEnquiries(
                    Sub()
                        RunOnUiThread(
                            Sub()
                                Dim enqID As Integer = data.Enquiry("UT Fup " & s, data.TypeA)
                                Dim terms As String = data.File("terms")
                                Dim fu As frmFollowUp = Open(Of frmFollowUp)(OpenMainWindow(), "tsmMy_Followup")
                                ' FileShare.Read lets other handles open the file only for reading
                                ' while this one is held. The upload therefore succeeds only if
                                ' the program opens the file for reading alone.
                                Using dlg As New DialogAnswerer, held As New FileStream(terms, FileMode.Open, FileAccess.Read, FileShare.Read)
                                    ClickRow(fu, fu.grdEnquiry, "grdEnquiry_CellClick", enqID)
                                    Drive(Of frmFollowupAttacment)(dlg,
                                        Sub(d)
                                            d.txtFileName.Text = terms
                                            d.btnSave.PerformClick()
                                            If d.Visible Then d.btnClose.PerformClick()
                                        End Sub)
                                    fu.tsmAddFTPFile_contextmenu.PerformClick()
                                    Application.DoEvents()
                                    Assert.Contains(dlg.Seen, Function(t) t.Contains("Record Saved"))
                                End Using
                                Assert.Equal("UT terms " & s, FtpText(enqID, terms))

                                ' Both enquiry screens upload through btnAddFTP, and each one gets
                                ' a newly opened main window.
                                For Each screen As String In {"tsmMyEnquiry", "tsmOrg_Enquiry"}
                                    Dim main As Form = OpenMainWindow()
                                    Dim f As Form = If(screen = "tsmMyEnquiry", CType(Open(Of frmMyNewEnquiry)(main, screen), Form), Open(Of frmNewEnquiry)(main, screen))
                                    ' The file is named after the menu item, so the two files and
                                    ' their FTP contents differ.
                                    Dim offer As String = data.File("offer " & screen)
                                    Using dlg As New DialogAnswerer, held As New FileStream(offer, FileMode.Open, FileAccess.Read, FileShare.Read)
                                        ' The name starts with UT and ends with the stamp, so
                                        ' Seed.Remove's LIKE pattern also finds the saved enquiry.
                                        Box(f, "txtName").Text = "UT Open " & screen & " " & s
                                        AddFile(dlg, f, "btnAddFTP", offer, data.DocType, "notes")
                                        Press(f, "btnSave")
                                    End Using
                                    ' Exactly one enquiry must have that name; its id locates its
                                    ' folder on the site.
                                    Dim saved As DataTable = wf_FillStatement("SELECT enqID FROM Enquiry WHERE enqName = ?", "UT Open " & screen & " " & s)
                                    Assert.Equal(1, saved.Rows.Count)
                                    Assert.Equal("UT offer " & screen & " " & s, FtpText(CInt(saved.Rows(0)(0)), offer))
                                Next
                                Forget()
                            End Sub)
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub EnquirySave_RefusedWithoutName_AndAtTheTrialLimit_LineRefusedWithoutProduct()
        Dim s As String = Stamp()
        Dim data As New Seed(s)
        WithDms(data,
            Sub()
                WithFewEnquiries(
                    Sub()
                        RunOnUiThread(
                            Sub()
                                Dim main As Form = OpenMainWindow()
                                ' Both screens stay open for the whole fact; the trial check below
                                ' uses the first.
                                Dim screens As Form() = {Open(Of frmMyNewEnquiry)(main, "tsmMyEnquiry"), Open(Of frmNewEnquiry)(main, "tsmOrg_Enquiry")}
                                For Each f As Form In screens
                                    Using dlg As New DialogAnswerer
                                        ' The name is the one required field: refused and marked, nothing saved.
                                        Box(f, "txtName").Text = ""
                                        Box(f, "txtRemarks").Text = "UT Nameless " & s
                                        Press(f, "btnSave")
                                        ' WithFewEnquiries emptied the table, so any saved row
                                        ' would show here as a count above 0.
                                        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM Enquiry")))
                                        ' ErrorProvider.GetError returns the text set against the
                                        ' name box; it is empty when no error is set.
                                        Assert.Equal("Enter a Name", CType(Field(f, "ErrNewEnquiry"), ErrorProvider).GetError(Box(f, "txtName")))

                                        ' A list of e-mail addresses with a bad one after a good one is refused and marked.
                                        Box(f, "txtName").Text = "UT Mail " & s
                                        Box(f, "txtEmailId").Text = "ivy@example.test, bob@example"
                                        Press(f, "btnSave")
                                        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM Enquiry")))
                                        Assert.Equal("Please enter valid emailId", CType(Field(f, "ErrNewEnquiry"), ErrorProvider).GetError(Box(f, "txtEmailId")))
                                        Box(f, "txtEmailId").Text = ""

                                        ' A product line needs a product: Ok keeps the dialog open, no line is added.
                                        Dim stayed As Boolean = False
                                        ' Save is pressed with no product picked. stayed is read
                                        ' before Close, so it records whether Save kept the dialog
                                        ' open.
                                        Drive(Of frmEnquiryProductDetail)(dlg,
                                            Sub(p)
                                                p.btnSave.PerformClick()
                                                stayed = p.Visible
                                                p.btnClose.PerformClick()
                                            End Sub)
                                        Press(f, "btnProdAdd")
                                        Assert.True(stayed)
                                        Assert.Equal(0, CType(Field(f, "dt_EnqProdDetail"), DataTable).Rows.Count)
                                    End Using
                                Next

                                ' The trial licence refuses the enquiry after log_DataLock of them.
                                For i As Integer = 1 To CInt(log_DataLock)
                                    data.Enquiry("UT Fill " & s, 0)
                                Next
                                Using dlg As New DialogAnswerer
                                    Box(screens(0), "txtName").Text = "UT Eleventh " & s
                                    Press(screens(0), "btnSave")
                                    Assert.Contains(dlg.Seen, Function(t) t.Contains("maximum limit of 10 trial entries"))
                                End Using
                                ' The refused enquiry was not written.
                                Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM Enquiry WHERE enqName = ?", "UT Eleventh " & s)))
                                Forget()
                            End Sub)
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub EnquiryDelete_RefusedOnceBookedLostOrCancelled()
        Dim s As String = Stamp()
        Dim data As New Seed(s)
        WithDms(data,
            Sub()
                RunOnUiThread(
                    Sub()
                        ' The enquiry is saved open and then marked booked, status 1, directly in
                        ' the table.
                        Dim enqID As Integer = data.Enquiry("UT Booked " & s, 0)
                        wf_ExecuteStatement("UPDATE Enquiry SET enqStatus_syscID = 1 WHERE enqID = ?", enqID)
                        Dim main As Form = OpenMainWindow()
                        Dim f As frmMyNewEnquiry = Open(Of frmMyNewEnquiry)(main, "tsmMyEnquiry")
                        Using dlg As New DialogAnswerer
                            ' An enquiry retrieved before leaves none of its links behind.
                            Dim linked As Integer = data.Enquiry("UT Linked " & s, 0)
                            ' One link row, so the link table has something that the next load
                            ' must clear.
                            wf_ExecuteStatement("INSERT INTO EnquiryLink(enqID, elFileName, elDate, elType_usrcID, elRemarks, elFilePath) VALUES(?, 'a.txt', ?, 0, '', 'a.txt')", linked, Format(Today, "yyyy-MM-dd"))
                            f.txtEnquiryNo.Text = CStr(linked)
                            ' ChrW(Keys.Enter) is the carriage-return character, code 13, passed
                            ' as if it had been typed into the number box.
                            Invoke(f, "txtEnquiryNo_KeyPress", f.txtEnquiryNo, New KeyPressEventArgs(ChrW(Keys.Enter)))
                            ' The earlier enquiry's single link is now loaded.
                            Assert.Equal(1, CType(Field(f, "odt_EnqLink"), DataTable).Rows.Count)
                            f.txtEnquiryNo.Text = CStr(enqID)
                            Invoke(f, "txtEnquiryNo_KeyPress", f.txtEnquiryNo, New KeyPressEventArgs(ChrW(Keys.Enter)))
                            Assert.Equal("UT Booked " & s, f.txtName.Text)
                            ' Loading the booked enquiry replaced that table's rows, and it has
                            ' none of its own.
                            Assert.Equal(0, CType(Field(f, "odt_EnqLink"), DataTable).Rows.Count)
                            Press(f, "btnDelete")
                            Assert.Contains(dlg.Seen, Function(t) t.Contains("already Booked/Lost/Cancelled"))
                        End Using
                        ' The booked enquiry is still in the table after Delete.
                        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(1) FROM Enquiry WHERE enqID = ?", enqID)))
                        Forget()
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub OrganizationDelete_WithoutAttachments_LeavesTheList_AndAFailedDeleteLocksNothing()
        Dim s As String = Stamp()
        Dim data As New Seed(s)
        WithDms(data,
            Sub()
                WithFewEnquiries(
                    Sub()
                        RunOnUiThread(
                            Sub()
                                Dim plain As Integer = data.Enquiry("UT Plain " & s, 0)
                                ' This enquiry has a link, but no attachment row and no DMS file.
                                wf_ExecuteStatement("INSERT INTO EnquiryLink (enqID, elFileName, elFilePath, elDate) VALUES (?, ?, ?, ?)", plain, "site", "http://www.example.test/site", Today)
                                ' A file no attachment row names keeps the enquiry's DMS folder from going.
                                Dim stray As Integer = data.Enquiry("UT Stray " & s, 0)
                                Directory.CreateDirectory(Path.GetDirectoryName(data.DmsFile(stray, "stray.txt")))
                                IO.File.WriteAllText(data.DmsFile(stray, "stray.txt"), "stray")
                                Dim main As Form = OpenMainWindow()
                                Dim f As frmNewEnquiry = Open(Of frmNewEnquiry)(main, "tsmOrg_Enquiry")
                                Using dlg As New DialogAnswerer
                                    ' Search fills grdNewEnquiry so both enquiries can be clicked.
                                    Press(f, "btnSerach")
                                    ClickRow(f, f.grdNewEnquiry, "grdNewEnquiry_CellClick", plain)
                                    ' A number typed with Enter loads that enquiry alone, also one stored without a name.
                                    wf_ExecuteStatement("UPDATE Enquiry SET enqName = NULL WHERE enqID = ?", stray)
                                    f.txtEnquiryNo.Text = CStr(stray)
                                    Invoke(f, "txtEnquiryNo_KeyPress", f.txtEnquiryNo, New KeyPressEventArgs(ChrW(Keys.Enter)))
                                    wf_ExecuteStatement("UPDATE Enquiry SET enqName = ? WHERE enqID = ?", "UT Stray " & s, stray)
                                    Assert.DoesNotContain(dlg.Seen, Function(t) t.StartsWith("MessageBoxForm: EQMS"))
                                    ' No links are loaded for the stray enquiry, which has none.
                                    Assert.Equal(0, CType(Field(f, "odt_EnqLink"), DataTable).Rows.Count)
                                    ClickRow(f, f.grdNewEnquiry, "grdNewEnquiry_CellClick", plain)
                                    Press(f, "btnDelete")
                                    Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM Enquiry WHERE enqID = ?", plain)))
                                    ' Cell 0 holds the enquiry id, and the deleted id is no longer
                                    ' among the grid's rows.
                                    Assert.DoesNotContain(plain, f.grdNewEnquiry.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells(0).Value)))

                                    ' The failed delete is rolled back, so the next save goes through.
                                    ClickRow(f, f.grdNewEnquiry, "grdNewEnquiry_CellClick", stray)
                                    Press(f, "btnDelete")
                                    ' The stray enquiry's delete did not go through: its row is
                                    ' still there.
                                    Assert.Equal(1L, CLng(Scalar("SELECT COUNT(1) FROM Enquiry WHERE enqID = ?", stray)))
                                    Press(f, "btnNew")
                                    Box(f, "txtName").Text = "UT After " & s
                                    ' A save made straight after the failed delete must be
                                    ' written; this is checked once the answerer is disposed.
                                    Press(f, "btnSave")
                                End Using
                                Assert.Equal(1L, CLng(Scalar("SELECT COUNT(1) FROM Enquiry WHERE enqName = ?", "UT After " & s)))
                                Forget()
                            End Sub)
                    End Sub)
            End Sub)
    End Sub

#Region "J2 path"

    ''' <summary>
    ''' The J2 path through the screen the menu item opens (both have the same controls, each its
    ''' own code): customer, two lines, attachment and link, Save; Search by name; a click on the
    ''' row loads it, edited and saved; the saved attachment viewed (copied to the local view
    ''' folder, C:\Temp\EQMS_DMS, then opened); Delete with the user's Yes.
    ''' </summary>
    Private Shared Sub RunEnquiryJob(Of T As Form)(ByVal MenuItem As String, ByVal GridName As String)
        Dim s As String = Stamp()
        Dim data As New Seed(s)
        WithDms(data,
            Sub()
                WithFewEnquiries(
                    Sub()
                        RunOnUiThread(
                            Sub()
                                Dim main As Form = OpenMainWindow()
                                Dim f As Form = Open(Of T)(main, MenuItem)
                                ' The results grid is read through its field name, which differs
                                ' between the two screens.
                                Dim grid As DataGridView = CType(Field(f, GridName), DataGridView)
                                Dim file As String = data.File("brochure")
                                Using dlg As New DialogAnswerer
                                    Drive(Of frmEnquiryCustomer)(dlg,
                                        Sub(c)
                                            c.cboName.SelectedValue = data.Customer
                                            ' SelectionChangeCommitted is raised only by a user's
                                            ' pick, so the handler is called by name after
                                            ' SelectedValue is set from code.
                                            Invoke(c, "cboName_SelectionChangeCommitted", c.cboName, EventArgs.Empty)
                                            c.btnSave.PerformClick()
                                        End Sub)
                                    Press(f, "btnCustOpen")
                                    ' The customer's name becomes the enquiry name, which is used
                                    ' below to find the saved row.
                                    Assert.Equal("UT Cus " & s, Box(f, "txtName").Text)
                                    AddLine(dlg, f, data.ProductA, "2")
                                    AddLine(dlg, f, data.ProductB, "1")
                                    ' 100 x 2 + 250 x 1 = 450.
                                    Assert.Equal("450", Box(f, "txtAmount").Text)

                                    ' A DMS attachment whose remarks contain an apostrophe.
                                    AddFile(dlg, f, "btnAddFile", file, data.DocType, "Ivy's brochure")
                                    Drive(Of frmEnqLink)(dlg,
                                        Sub(l)
                                            l.txtFilePath.Text = "http://www.example.test/site-" & s
                                            l.btnOK.PerformClick()
                                        End Sub)
                                    Press(f, "btnAddLink")
                                    ' A file name with an apostrophe, uploaded to FTP with remarks
                                    ' that also contain one.
                                    Dim offer As String = data.File("bob's offer")
                                    AddFile(dlg, f, "btnAddFTP", offer, data.DocType, "Ivy's notes")
                                    Press(f, "btnSave")

                                    ' Found by the customer name, which the stamp makes unique.
                                    Dim enqID As Integer = CInt(Scalar("SELECT enqID FROM Enquiry WHERE enqName = ?", "UT Cus " & s))
                                    Assert.Equal(data.Customer, CInt(Scalar("SELECT cusID FROM Enquiry WHERE enqID = ?", enqID)))
                                    Assert.Equal(450.0, CDbl(Scalar("SELECT SUM(epAmount) FROM EnquiryProduct WHERE enqID = ?", enqID)))
                                    Assert.Equal(2L, CLng(Scalar("SELECT COUNT(1) FROM EnquiryProduct WHERE enqID = ?", enqID)))
                                    Assert.Equal(data.DocType, CInt(Scalar("SELECT eaType_usrcID FROM EnquiryAttachment WHERE enqID = ? AND eaFileName = ?", enqID, Path.GetFileName(file))))
                                    Assert.True(IO.File.Exists(data.DmsFile(enqID, file)))
                                    Assert.Equal("site-" & s, Scalar("SELECT elFileName FROM EnquiryLink WHERE enqID = ?", enqID))
                                    Assert.Equal("UT bob's offer " & s, FtpText(enqID, offer))
                                    ' The FTP row keeps only the file name, the document type and
                                    ' the remarks exactly as typed.
                                    Assert.Equal(data.DocType, CInt(Scalar("SELECT efType_usrcID FROM EnquiryFTP WHERE enqID = ? AND efFileName = ? AND efRemarks = ?", enqID, Path.GetFileName(offer), "Ivy's notes")))
                                    Assert.Equal("Ivy's brochure", Scalar("SELECT eaRemarks FROM EnquiryAttachment WHERE enqID = ?", enqID))

                                    ' Search by part of the name lists only this enquiry.
                                    Box(f, "txtSName").Text = "Cus " & s
                                    Press(f, "btnSerach")
                                    ' Compared as an array: exactly one row, with this enquiry's
                                    ' id in cell 0.
                                    Assert.Equal(New Integer() {enqID}, grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells(0).Value)).ToArray())

                                    ' Edited: remarks, a line's Qty (its product kept, not picked again), another FTP file.
                                    Press(f, "btnSerach")
                                    ClickRow(f, grid, GridName & "_CellClick", enqID)
                                    Box(f, "txtRemarks").Text = "call back friday"
                                    Dim lines As DataGridView = CType(Field(f, "grdProductDetail"), DataGridView)
                                    ShowTabOf(lines)
                                    CurrentRow(lines, 0)
                                    Drive(Of frmEnquiryProductDetail)(dlg,
                                        Sub(p)
                                            ' 4 x 12.5 = 50 for this line; the other line stays as
                                            ' it was saved.
                                            p.txtQty.Text = "4"
                                            p.txtRate.Text = "12.5"
                                            p.btnSave.PerformClick()
                                            If p.Visible Then p.btnClose.PerformClick()
                                        End Sub)
                                    Press(f, "btnProdEdit")
                                    Dim plan As String = data.File("plan")
                                    AddFile(dlg, f, "btnAddFTP", plan, data.DocType, "Ivy's notes")
                                    ' Saved where the decimal separator is a comma: the rate still reaches the database.
                                    Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                                    ' The fr-FR culture uses a comma as its decimal separator, so
                                    ' 12.5 is written 12,5 under it. The old culture is put back
                                    ' in Finally whatever Save does.
                                    Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fr-FR")
                                    Try
                                        Press(f, "btnSave")
                                    Finally
                                        Threading.Thread.CurrentThread.CurrentCulture = culture
                                    End Try
                                    Assert.Equal(12.5, CDbl(Scalar("SELECT epRate FROM EnquiryProduct WHERE enqID = ? AND epQuantity = 4", enqID)))
                                    Assert.Equal("call back friday", Scalar("SELECT enqRemarks FROM Enquiry WHERE enqID = ?", enqID))
                                    Assert.Equal(2L, CLng(Scalar("SELECT COUNT(1) FROM EnquiryProduct WHERE enqID = ?", enqID)))
                                    ' There are still two lines, one of them at quantity 4, so the
                                    ' edit changed a line rather than adding one.
                                    Assert.Equal(1L, CLng(Scalar("SELECT COUNT(1) FROM EnquiryProduct WHERE enqID = ? AND epQuantity = 4", enqID)))
                                    Assert.Equal("UT plan " & s, FtpText(enqID, plan))

                                    ' Opened: the saved file is fetched from the DMS folder into the view folder.
                                    Press(f, "btnSerach")
                                    ClickRow(f, grid, GridName & "_CellClick", enqID)
                                    ' The view folder lies under the seed folder, so Seed.Remove
                                    ' deletes it with the rest.
                                    Dim viewDir As String = Path.Combine(data.Dir, "view")
                                    Directory.CreateDirectory(viewDir)
                                    Dim cwd As String = Environment.CurrentDirectory
                                    ' The current directory points at the view folder only while
                                    ' the file is viewed and is restored in Finally. The check
                                    ' below looks for the copy beneath that folder.
                                    Environment.CurrentDirectory = viewDir
                                    Try
                                        Dim attachments As DataGridView = CType(Field(f, "grdAttachment"), DataGridView)
                                        ShowTabOf(attachments)
                                        CurrentRow(attachments, 0)
                                        Press(f, "btnViewFile")
                                    Finally
                                        Environment.CurrentDirectory = cwd
                                    End Try
                                    Assert.Equal("UT brochure " & s, IO.File.ReadAllText(Path.Combine(viewDir, "C:", "Temp", "EQMS_DMS", Path.GetFileName(file))))

                                    ' Deleted with its lines, attachment, link and DMS folder.
                                    Press(f, "btnSerach")
                                    ClickRow(f, grid, GridName & "_CellClick", enqID)
                                    ' The confirmation is answered by the DialogAnswerer, whose
                                    ' recorded text must hold the question.
                                    Press(f, "btnDelete")
                                    Assert.Contains(dlg.Seen, Function(m) m.Contains("Are you sure you want to Delete"))
                                    Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM Enquiry WHERE enqID = ?", enqID)))
                                    Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM EnquiryProduct WHERE enqID = ?", enqID)))
                                    Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM EnquiryAttachment WHERE enqID = ?", enqID)))
                                    Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM EnquiryLink WHERE enqID = ?", enqID)))
                                    ' The enquiry's DMS folder goes along with its rows.
                                    Assert.False(Directory.Exists(Path.GetDirectoryName(data.DmsFile(enqID, file))))
                                    ' So does its folder on the FTP site.
                                    Assert.False(FtpExists("/EQMS_DMS/Enquiry/" & enqID))
                                End Using
                                Forget()
                            End Sub)
                    End Sub)
            End Sub)
    End Sub

    ''' <summary>Product Details > Add: the product picked (its price fills Rate), Qty typed, Ok.</summary>
    Private Shared Sub AddLine(ByVal Dlg As DialogAnswerer, ByVal F As Form, ByVal ProdID As Integer, ByVal Qty As String)
        ' Picks the product and fires its commit handler so Rate is filled, types Qty and saves.
        ' The btnProdAdd click is what opens the dialog.
        Drive(Of frmEnquiryProductDetail)(Dlg,
            Sub(p)
                p.cboProduct.SelectedValue = ProdID
                Invoke(p, "cboProduct_SelectionChangeCommitted", p.cboProduct, EventArgs.Empty)
                p.txtQty.Text = Qty
                p.btnSave.PerformClick()
            End Sub)
        Press(F, "btnProdAdd")
    End Sub

    ''' <summary>Attachment (btnAddFile) or Attachment (S) (btnAddFTP) > Add: the file typed, a document type, remarks, Ok; Save copies it into the DMS folder or uploads it to the FTP site.</summary>
    Private Shared Sub AddFile(ByVal Dlg As DialogAnswerer, ByVal F As Form, ByVal Button As String, ByVal File As String, ByVal DocType As Integer, ByVal Remarks As String)
        Drive(Of frmEnqAttachment)(Dlg,
            Sub(a)
                a.txtFileName.Text = File
                a.cboAttachmentType.SelectedValue = DocType
                a.txtAttachRemarks.Text = Remarks
                a.btnOK.PerformClick()
            End Sub)
        Press(F, Button)
    End Sub

#End Region

#Region "Helpers"

    ''' <summary>
    ''' The master rows a test uses, each named with the stamp: follow-up, enquiry and document
    ''' types, two products (100 and 250), a customer, and a folder for the DMS and the files.
    ''' </summary>
    Private NotInheritable Class Seed
        ''' <summary>
        ''' The stamp that every name made here ends with; Remove's LIKE patterns match on it.
        ''' </summary>
        Public ReadOnly S As String
        ''' <summary>
        ''' A folder under the temp path that holds the files to attach, the view folder and the dms
        ''' folder that WithDms registers.
        ''' </summary>
        Public ReadOnly Dir As String
        ''' <summary>
        ''' Ids filled in by Create; they stay 0 until it runs.
        ''' </summary>
        Public CallType, VisitType, TypeA, TypeB, DocType, ProductA, ProductB, Customer As Integer

        Public Sub New(ByVal Stamp As String)
            S = Stamp
            Dir = Path.Combine(Path.GetTempPath(), "eqms-enq-" & Stamp)
            ' Only folders are made here. The rows wait for Create, which needs the INI that
            ' WithDms writes.
            Directory.CreateDirectory(Path.Combine(Dir, "dms"))
        End Sub

        Public Sub Create()
            ' usrChild parents, judged by where each id is used: 4 for follow-up types, 14 for
            ' enquiry types and 9 for document types.
            CallType = Child(4, "UT Call " & S)
            VisitType = Child(4, "UT Visit " & S)
            TypeA = Child(14, "UT Sales " & S)
            TypeB = Child(14, "UT Service " & S)
            DocType = Child(9, "UT Doc " & S)
            wf_ExecuteStatement("INSERT INTO Product (prodName, prodPrice, prodIsActive) VALUES (?, ?, ?)", "UT Prod A " & S, 100, 1)
            wf_ExecuteStatement("INSERT INTO Product (prodName, prodPrice, prodIsActive) VALUES (?, ?, ?)", "UT Prod B " & S, 250, 1)
            ' Ids are read back by their stamped names, which makes each lookup unique.
            ProductA = CInt(Scalar("SELECT prodID FROM Product WHERE prodName = ?", "UT Prod A " & S))
            ProductB = CInt(Scalar("SELECT prodID FROM Product WHERE prodName = ?", "UT Prod B " & S))
            wf_ExecuteStatement("INSERT INTO Customer (cusName, cusAddress, cusContactPerson, cusEmail, cusIsActive) VALUES (?, ?, ?, ?, ?)",
                                "UT Cus " & S, "1 Main St", "Ann", "ann@example.test", 1)
            Customer = CInt(Scalar("SELECT cusID FROM Customer WHERE cusName = ?", "UT Cus " & S))
        End Sub

        Private Function Child(ByVal Parent As Integer, ByVal Name As String) As Integer
            wf_ExecuteStatement("INSERT INTO usrChild (usrpID, usrcName, usrcIsActive) VALUES (?, ?, ?)", Parent, Name, 1)
            ' Parent and name together find the row just inserted.
            Return CInt(Scalar("SELECT usrcID FROM usrChild WHERE usrpID = ? AND usrcName = ?", Parent, Name))
        End Function

        ''' <summary>An open enquiry of the administrator, due for follow-up today.</summary>
        Public Function Enquiry(ByVal Name As String, ByVal TypeID As Integer) As Integer
            ' Dated today with its next follow-up today at 09:00, status 0 and employee 1, so the
            ' enquiry is open and due.
            wf_ExecuteStatement("INSERT INTO Enquiry (enqDate, enqTime, enqName, empID, enqStatus_syscID, enqType_usrcID, enqNextFupDate, enqNextFupTime) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
                                Today, Today.AddHours(9), Name, 1, 0, TypeID, Today, Today.AddHours(9))
            ' MAX returns the newest row when a name repeats, as the trial fill rows do.
            Return CInt(Scalar("SELECT MAX(enqID) FROM Enquiry WHERE enqName = ?", Name))
        End Function

        ''' <summary>A file to attach, "UT name stamp" inside.</summary>
        Public Function File(ByVal Name As String) As String
            Dim p As String = Path.Combine(Dir, Name & "-" & S & ".txt")
            ' The file's text is UT, the name and the stamp, which is the text that FtpText and
            ' the view check compare against.
            IO.File.WriteAllText(p, "UT " & Name & " " & S)
            Return p
        End Function

        ''' <summary>Where the program files an attachment: DMSPath\EQMS_DMS\Enquiry\id\name.</summary>
        Public Function DmsFile(ByVal EnqID As Integer, ByVal File As String) As String
            Return Path.Combine(Dir, "dms", "EQMS_DMS", "Enquiry", CStr(EnqID), Path.GetFileName(File))
        End Function

        ''' <summary>Removes what the test made (the enquiries named with the stamp and their rows).</summary>
        Public Sub Remove()
            ' Selects every enquiry whose name starts with UT and ends with the stamp.
            For Each r As DataRow In wf_FillStatement("SELECT enqID FROM Enquiry WHERE enqName LIKE ?", "UT % " & S).Rows
                ' The rows keyed by enqID are deleted first and Enquiry last.
                For Each t As String In New String() {"Followup", "EnquiryProduct", "EnquiryAttachment", "EnquiryFTP", "EnquiryLink", "Enquiry"}
                    wf_ExecuteStatement("DELETE FROM " & t & " WHERE enqID = ?", r(0))
                Next
            Next
            wf_ExecuteStatement("DELETE FROM usrChild WHERE usrcName LIKE ?", "UT % " & S)
            wf_ExecuteStatement("DELETE FROM Product WHERE prodName LIKE ?", "UT % " & S)
            ' The customer name is matched exactly.
            wf_ExecuteStatement("DELETE FROM Customer WHERE cusName = ?", "UT Cus " & S)
            Try
                ' An IOException is swallowed, so a folder still in use does not fail the fact
                ' once the rows are gone.
                Directory.Delete(Dir, True)
            Catch ex As IOException
            End Try
        End Sub
    End Class

    ''' <summary>
    ''' Runs Body with the seed rows made and DMS (attachments), FTP (secure attachments) and links
    ''' enabled in the control panel's rows (sspID 1 flags, sspID 2 the DMS folder, sspID 3 the FTP
    ''' site, whose EQMS_DMS folder the control panel expects), which the sign-in loads; the rows are
    ''' put back and the seed removed afterwards. The INI is written first, so every statement goes
    ''' to the test database.
    ''' </summary>
    Private Shared Sub WithDms(ByVal Data As Seed, ByVal Body As Action)
        ' The INI is written before anything touches the database.
        WriteIni()
        ' The rows SaveSettings returns are handed to RestoreSettings in Finally.
        Dim kept As DataTable = SaveSettings()
        Try
            Data.Create()
            ' Sets the three flags of sspID 1. sscYesNo2 is the FTP flag that the FTP-off fact
            ' clears.
            wf_ExecuteStatement("UPDATE SystemSettingsChild SET sscYesNo1 = 1, sscYesNo2 = 1, sscYesNo3 = 1 WHERE sspID = 1")
            wf_ExecuteStatement("UPDATE SystemSettingsChild SET sscText1 = ? WHERE sspID = 2", Path.Combine(Data.Dir, "dms"))
            ' The site and two more values; the third value is stored through
            ' ClsEncryptDecrypt.Encrypt.
            wf_ExecuteStatement("UPDATE SystemSettingsChild SET sscText1 = ?, sscText2 = ?, sscText3 = ? WHERE sspID = 3", FtpSite, "eqms", ClsEncryptDecrypt.Encrypt("eqms"))
            ' The site's EQMS_DMS folder is made only when it is missing, so a rerun does not ask
            ' for it again.
            If Not FtpExists("/EQMS_DMS") Then FtpRequest("/EQMS_DMS", Net.WebRequestMethods.Ftp.MakeDirectory).Close()
            Body()
        Finally
            ' The settings go back before the seed is removed, even when Body throws.
            RestoreSettings(kept)
            Data.Remove()
        End Try
    End Sub

    ''' <summary>
    ''' The trial licence refuses an enquiry save once Enquiry holds log_DataLock rows, counting
    ''' every row: the rows other tests left are set aside while Body runs and put back after.
    ''' </summary>
    Private Shared Sub WithFewEnquiries(ByVal Body As Action)
        ' Every column of every row is kept in memory before the table is emptied.
        Dim kept As DataTable = wf_FillStatement("SELECT * FROM Enquiry")
        wf_ExecuteStatement("DELETE FROM Enquiry")
        Try
            Body()
        Finally
            ' The fill rows are dropped before the kept rows return. Other rows the body saved
            ' carry the stamp and are left to Seed.Remove, which runs afterwards in WithDms.
            wf_ExecuteStatement("DELETE FROM Enquiry WHERE enqName LIKE ?", "UT Fill %")
            Dim cols As String() = kept.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToArray()
            For Each r As DataRow In kept.Rows
                ' One placeholder per column, with the values taken in column order from
                ' ItemArray.
                wf_ExecuteStatement("INSERT INTO Enquiry (" & String.Join(", ", cols) & ") VALUES (" & String.Join(", ", cols.Select(Function(c) "?")) & ")", r.ItemArray)
            Next
        End Try
    End Sub

    ''' <summary>The text of an attachment on the FTP site: EQMS_DMS/Enquiry/id/name.</summary>
    Private Shared Function FtpText(ByVal EnqID As Integer, ByVal File As String) As String
        ' Only the file-name part of File is used in the site path.
        Using r As New StreamReader(FtpRequest("/EQMS_DMS/Enquiry/" & EnqID & "/" & Path.GetFileName(File), Net.WebRequestMethods.Ftp.DownloadFile).GetResponseStream())
            Return r.ReadToEnd()
        End Using
    End Function

#End Region

End Class
