' The enquiry-flow jobs run from frmMainEnterprise's menus (edition 4): closure (J4), assign (J5),
' re-assign (J6), re-open (J7), quotation (J8) and the follow-up reminder (J9), and the rules they
' rest on. Each test signs in (TestSetup.OpenMainWindow), makes its own rows, clicks the menu item
' and works the screen through its own controls and handlers; modal sub-screens are filled by
' DialogAnswerer.Handlers, message boxes answered by the DialogAnswerer.
Imports System.Linq
Imports System.Windows.Forms
Imports EQMS
Imports Xunit

''' <summary>
''' Acceptance tests that drive each enquiry-flow screen the way a user would and then check both
''' what the screen shows and what the database holds. Each test opens the main window, seeds its
''' own rows with the helpers at the end of the class, and opens a screen through a menu handler. It
''' fills grids and combo boxes, and runs the same event handlers a mouse or keyboard would raise. A
''' DialogAnswerer runs for the whole interaction: its Handlers fill modal sub-screens as they
''' appear, and its Seen list records the message-box texts that the asserts search. Row lookups and
''' row clicks go through RowOf and ClickRow, so a missing row fails with the grid's name rather
''' than an index error.
''' </summary>
Public Class FlowJobTests

    <Fact>
    Public Sub J4_Closure_ClosesAnOpenEnquiryAsLost()
        TestSetup.RunOnUiThread(
            Sub()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Dim s As String = Stamp()
                ' The enquiry is made open (status 0) for employee 1. The reason is a new child
                ' row whose name carries the stamp, so this test's reason ID cannot clash with any
                ' other test's.
                Dim enqID As Long = NewEnquiry("FJ Closure " & s, 1)
                Dim reasonID As Long = NewID("usrChild", "usrcID", "INSERT INTO usrChild (usrpID, usrcName, usrcIsActive) VALUES (?, ?, ?)", 6, "FJ Lost " & s, 1)
                Using dlg As New TestSetup.DialogAnswerer
                    dlg.Handlers(GetType(frmUpdateEnquiry)) =
                        Sub(f)
                            Dim u As frmUpdateEnquiry = CType(f, frmUpdateEnquiry)
                            ' Status 2 is the value asserted below and the one that produces the
                            ' "closed as Lost" message.
                            PickValue(u.cboStatus, 2)
                            PickValue(u.cboReason, reasonID)
                            u.txtRemarks.Text = "went elsewhere"
                            u.btnSave.PerformClick()
                        End Sub
                    ' Before any search, the enquiry must already be among the open enquiries
                    ' listed in column 0.
                    Dim st As frmEnquiryStatus = Open(Of frmEnquiryStatus)(main, "tsmOrg_EnquiryStatus")
                    Assert.True(RowOf(st.grdOpenEnquiry, 0, enqID) >= 0)
                    st.uegbEC.Expanded = True
                    ' Searching by enquiry number narrows the grid to exactly one row, which
                    ' proves the search filters rather than appends.
                    st.txtSEnqNo.Text = CStr(enqID)
                    st.btnSearchEC.PerformClick()
                    Assert.Equal(1, st.grdOpenEnquiry.Rows.Count)
                    ClickRow(st, st.grdOpenEnquiry, "grdOpenEnquiry_CellClick", RowOf(st.grdOpenEnquiry, 0, enqID))
                    ' Update opens frmUpdateEnquiry modally, and the handler above fills it and
                    ' saves. After that the closed enquiry must drop off the open list.
                    st.btnUpadate.PerformClick()
                    Assert.Equal(-1, RowOf(st.grdOpenEnquiry, 0, enqID))
                    Assert.Contains(dlg.Seen, Function(t) t.Contains("is closed as Lost"))
                End Using
                ' The status and reason are read back from the table, so the check covers what was
                ' written and not just what the grid shows.
                Assert.Equal(2L, CLng(Scalar("SELECT enqStatus_syscID FROM Enquiry WHERE enqID = ?", enqID)))
                Assert.Equal(reasonID, CLng(Scalar("SELECT enqReason_usrcID FROM Enquiry WHERE enqID = ?", enqID)))
            End Sub)
    End Sub

    ''' <summary>
    ''' The closure items of My Edition and frmMainPremium share one closure window: an item clicked
    ''' while another item's closure is open shows its own closure (My Edition's Team and Organisation
    ''' items are hidden: their handlers run; its explorer bar's Closure is My closure).
    ''' </summary>
    <Fact>
    Public Sub J4_Closure_AnItemWhileAnotherItemsClosureIsOpen_ShowsItsOwnClosure()
        TestSetup.RunOnUiThread(
            Sub()
                Try
                    Dim main As Form = OpenMainWindow(6)
                    ' Find searches all child controls, and the explorer bar is expected to exist.
                    ' Indexing (0) throws if it is missing.
                    Dim bar As Control = main.Controls.Find("UExplorerbar", True)(0)
                    Using dlg As New TestSetup.DialogAnswerer
                        ' Each pair is a handler name and the window caption it must produce. An
                        ' empty name stands for clicking the explorer bar's Closure button instead
                        ' of invoking a handler.
                        For Each item As String() In {New String() {"tsmMy_Closure_Click", "My Enquiry Closure"}, New String() {"tsmTM_Closure_Click", "Team Enquiry Closure"},
                                                      New String() {"tsmOrg_EnquiryStatus_Click", "Organization Enquiry Closure"}, New String() {"", "My Enquiry Closure"}}
                            If item(0) = "" Then
                                CType(bar.Controls("Closure"), Button).PerformClick()
                                ' DoEvents lets the click's work finish before the open forms are
                                ' counted.
                                Application.DoEvents()
                            Else
                                TestSetup.Invoke(main, item(0), main, EventArgs.Empty)
                            End If
                            ' Single fails if no closure window is open or if more than one is. So
                            ' each item must reuse the one window and retitle it, not open a
                            ' second.
                            Assert.Equal(item(1), Application.OpenForms.OfType(Of frmEnquiryStatus)().Single().Text)
                            ' The open window must also be the instance held in ObjectForm, which
                            ' is what every item shares.
                            Assert.Same(ObjectForm.ObjFrmEnquiryStatus, Application.OpenForms.OfType(Of frmEnquiryStatus)().Single())
                        Next
                        Dim premium As New frmMainPremium
                        ' Nothing opens this window and it has no constructor: its designer's InitializeComponent
                        ' is run as a designer-made constructor would.
                        TestSetup.Invoke(premium, "InitializeComponent")
                        premium.Show()
                        ' The premium window's items run in a different order, starting with
                        ' Organisation, so the retitling is checked starting from another caption.
                        For Each item As String() In {New String() {"tsmOrg_EnquiryStatus_Click", "Organization Enquiry Closure"}, New String() {"tsmMy_Closure_Click", "My Enquiry Closure"},
                                                      New String() {"tsmTM_Closure_Click", "Team Enquiry Closure"}}
                            TestSetup.Invoke(premium, item(0), premium, EventArgs.Empty)
                            Assert.Equal(item(1), Application.OpenForms.OfType(Of frmEnquiryStatus)().Single().Text)
                        Next
                        ' No item may raise a message box on the way.
                        Assert.Empty(dlg.Seen)
                    End Using
                Finally
                    ' Forget runs even when an assert fails, so a window left by this test does
                    ' not reach the next one.
                    TestSetup.Forget()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub J5_Assign_AssignsATickedEnquiryFoundBySearch()
        TestSetup.RunOnUiThread(
            Sub()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Dim s As String = Stamp()
                ' The enquiry is created with employee 0 and given one product line: 2 × 500 =
                ' 1000.
                Dim enqID As Long = NewEnquiry("FJ Assign " & s, 0)
                Dim empID As Long = NewEmployee("FJ Emp " & s)
                Dim prodID As Long = NewID("Product", "prodID", "INSERT INTO Product (prodName, prodDescription, prodPrice, prodIsActive) VALUES (?, ?, ?, ?)", "FJ Part " & s, "A part", 500, 1)
                wf_ExecuteStatement("INSERT INTO EnquiryProduct (enqID, prodID, epQuantity, epRate, epAmount) VALUES (?, ?, ?, ?, ?)", enqID, prodID, 2, 500, 1000)
                Using dlg As New TestSetup.DialogAnswerer
                    Dim shown As String = Nothing
                    dlg.Handlers(GetType(frmAssignEnquiryMoreDetail)) =
                        Sub(f)
                            shown = CType(f, frmAssignEnquiryMoreDetail).txtName.Text
                            shown &= " | " & CType(f, frmAssignEnquiryMoreDetail).grdProductDetails.Columns(0).HeaderText
                            CType(f, frmAssignEnquiryMoreDetail).btnClose.PerformClick()
                        End Sub
                    ' The grid lists the enquiry number in column 1 and a tick box in column 0.
                    ' RowOf and the tick below depend on that layout.
                    Dim a As frmAssgin = Open(Of frmAssgin)(main, "tsmOrg_AssignEnquiry")
                    ' Search rebinds the grid: its columns keep their headers and hidden ones.
                    a.ultragrpSearch.Expanded = True
                    a.txtCusName.Text = "FJ Assign " & s
                    a.btnSearch.PerformClick()
                    ' The search is by customer name, and the name carries the stamp, so exactly
                    ' one row should match.
                    Assert.Equal(1, a.grdAssginEnquiry.Rows.Count)
                    Assert.Equal("Enquiry No.", a.grdAssginEnquiry.Columns(1).HeaderText)
                    Assert.False(a.grdAssginEnquiry.Columns(8).Visible)
                    Dim row As Integer = RowOf(a.grdAssginEnquiry, 1, enqID)
                    ClickRow(a, a.grdAssginEnquiry, "grdAssginEnquiry_CellClick", row)
                    ' Clicking a row must not raise a message box. The same holds for More Details
                    ' at the next check.
                    Assert.Empty(dlg.Seen)
                    a.MoreDetailsToolStripMenuItem.PerformClick()
                    Assert.Empty(dlg.Seen)
                    ' The handler records the customer name and the first product column header,
                    ' which confirms the detail screen was loaded for the clicked enquiry.
                    Assert.Equal("FJ Assign " & s & " | Product Name", shown)
                    a.grdAssginEnquiry.Rows(row).Cells(0).Value = True
                    PickValue(a.cboEmployee, empID)
                    ' A selection made from code does not raise SelectionChangeCommitted, so its
                    ' handler is invoked directly to let the screen take the chosen employee.
                    Invoke(a, "cboEmployee_SelectionChangeCommitted", a, EventArgs.Empty)
                    a.btnSave.PerformClick()
                    ' Once saved, the assigned enquiry leaves the list of enquiries waiting to be
                    ' assigned.
                    Assert.Equal(-1, RowOf(a.grdAssginEnquiry, 1, enqID))
                End Using
                Assert.Equal(empID, CLng(Scalar("SELECT empID FROM Enquiry WHERE enqID = ?", enqID)))
            End Sub)
    End Sub

    <Fact>
    Public Sub J6_ReAssign_MovesTheEnquiryAndWritesItsHistory()
        TestSetup.RunOnUiThread(
            Sub()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Dim s As String = Stamp()
                Dim fromID As Long = NewEmployee("FJ From " & s)
                Dim toID As Long = NewEmployee("FJ To " & s)
                ' The enquiry starts with the "from" employee, so it appears once that employee is
                ' picked.
                Dim enqID As Long = NewEnquiry("FJ ReAssign " & s, fromID)
                Using dlg As New TestSetup.DialogAnswerer
                    Dim r As frmReAssignEnquiry = Open(Of frmReAssignEnquiry)(main, "tsmOrg_ReAssignEnquiry")
                    PickValue(r.cboEmpolyeeFrom, fromID)
                    ' Running the handler loads the from-employee's enquiries into the grid. The
                    ' tick on the next step needs that row.
                    Invoke(r, "cboEmpolyeeFrom_SelectionChangeCommitted", r, EventArgs.Empty)
                    r.grdEnquiry.Rows(RowOf(r.grdEnquiry, 1, enqID)).Cells("Select").Value = True
                    PickValue(r.cboEmployeeTo, toID)
                    r.txtReason.Text = "on leave"
                    r.btnSave.PerformClick()
                    ' The expected text keeps the double spaces around the names exactly as the
                    ' message builds them.
                    Assert.Contains(dlg.Seen, Function(t) t.Contains("Re Assign From  FJ From " & s & "  To  FJ To " & s))
                    Assert.Equal(-1, RowOf(r.grdEnquiry, 1, enqID))
                End Using
                Assert.Equal(toID, CLng(Scalar("SELECT empID FROM Enquiry WHERE enqID = ?", enqID)))
                ' Exactly one history row must carry all four values: enquiry, from, to and
                ' reason.
                Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM EnquiryReassignHistory WHERE enqID = ? AND empID_From = ? AND empID_To = ? AND erhReason = ?", enqID, fromID, toID, "on leave")))
            End Sub)
    End Sub

    <Fact>
    Public Sub J7_ReOpen_ReopensABookedEnquiry()
        TestSetup.RunOnUiThread(
            Sub()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Dim s As String = Stamp()
                ' Two booked enquiries: one is clicked and should be left alone, the other is
                ' found by number and re-opened.
                Dim kept As Long = NewBooking("FJ Kept " & s)
                Dim enqID As Long = NewBooking("FJ ReOpen " & s)
                Using dlg As New TestSetup.DialogAnswerer
                    Dim r As frmReOpenEnquiry = Open(Of frmReOpenEnquiry)(main, "tsmOrg_ReOpenEnquiry")
                    ' A row clicked first, then another enquiry found with Enter: Save takes the one found.
                    ClickRow(r, r.grdEnquiry, "grdEnquiry_CellClick", RowOf(r.grdEnquiry, 0, kept))
                    r.txtEnquiryNo.Text = CStr(enqID)
                    ' The Enter key press is passed straight to the handler, as typing Enter in
                    ' the box would raise it.
                    Invoke(r, "txtEnquiryNo_KeyPress", r.txtEnquiryNo, New KeyPressEventArgs(ChrW(Keys.Enter)))
                    ' The grid is rebound by the lookup, and its first column must still carry its
                    ' header.
                    Assert.Equal("Enquiry No", r.grdEnquiry.Columns(0).HeaderText)
                    r.btnSave.PerformClick()
                    Assert.Contains(dlg.Seen, Function(t) t.Contains("Enquiry No. " & enqID & "  Is Re Open"))
                End Using
                ' The clicked enquiry stays booked (status 1), which proves Save used the enquiry
                ' found last rather than the earlier click.
                Assert.Equal(1L, CLng(Scalar("SELECT enqStatus_syscID FROM Enquiry WHERE enqID = ?", kept)))
                Assert.Equal(0L, CLng(Scalar("SELECT enqStatus_syscID FROM Enquiry WHERE enqID = ?", enqID)))
                ' Re-opening sets the status back to 0, clears the booked amount set by NewBooking
                ' (500) and removes the ordered product.
                Assert.Equal(0.0, CDbl(Scalar("SELECT enqBookedAmount FROM Enquiry WHERE enqID = ?", enqID)))
                Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM OrderProduct WHERE enqID = ?", enqID)))
            End Sub)
    End Sub

    ''' <summary>An open enquiry is not found for re-opening, and one re-opened meanwhile (after it
    ''' was found) is refused at Save and left as it is.</summary>
    <Fact>
    Public Sub J7_ReOpen_OfAnOpenEnquiry_IsRefused()
        TestSetup.RunOnUiThread(
            Sub()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Dim s As String = Stamp()
                Dim openID As Long = NewEnquiry("FJ Open " & s, 1)
                Dim enqID As Long = NewBooking("FJ Refused " & s)
                Using dlg As New TestSetup.DialogAnswerer
                    Dim r As frmReOpenEnquiry = Open(Of frmReOpenEnquiry)(main, "tsmOrg_ReOpenEnquiry")
                    ' An open enquiry is not a candidate for re-opening, so looking it up raises
                    ' the not-found message.
                    r.txtEnquiryNo.Text = CStr(openID)
                    r.btnEnquiryNo.PerformClick()
                    Assert.Contains(dlg.Seen, Function(t) t.Contains("Cannot Find Enquiry No."))
                    r.txtEnquiryNo.Text = CStr(enqID)
                    r.btnEnquiryNo.PerformClick()
                    ' The enquiry is set open directly in the table after the screen has found it.
                    ' Save must therefore recheck the status rather than trust what it loaded.
                    wf_ExecuteStatement("UPDATE Enquiry SET enqStatus_syscID = 0 WHERE enqID = ?", enqID)
                    r.btnSave.PerformClick()
                    Assert.Contains(dlg.Seen, Function(t) t.Contains("Sorry! Enquiry is already opened."))
                End Using
                ' After the refusal, the booked amount and the order row written by NewBooking are
                ' left as they were.
                Assert.Equal(500.0, CDbl(Scalar("SELECT enqBookedAmount FROM Enquiry WHERE enqID = ?", enqID)))
                Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM OrderProduct WHERE enqID = ?", enqID)))
            End Sub)
    End Sub

    <Fact>
    Public Sub J8_Quotation_SavesLinesTaxAndTerms_ReopensAndShowsIt()
        TestSetup.RunOnUiThread(
            Sub()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Dim s As String = Stamp()
                ' The enquiry begins with one gadget line: 4 × 250 = 1000.
                Dim enqID As Long = NewEnquiry("FJ Quote " & s, 1)
                Dim gadget As Long = NewID("Product", "prodID", "INSERT INTO Product (prodName, prodDescription, prodPrice, prodIsActive) VALUES (?, ?, ?, ?)", "FJ Gadget " & s, "A gadget", 250, 1)
                Dim widget As Long = NewID("Product", "prodID", "INSERT INTO Product (prodName, prodDescription, prodPrice, prodIsActive) VALUES (?, ?, ?, ?)", "FJ Widget " & s, "A widget", 100, 1)
                ' A 10% tax. The quotation expects it to raise the billed amount by 10% of the
                ' amount it applies to.
                Dim taxID As Long = NewID("Tax", "taxID", "INSERT INTO Tax (taxName, taxPercentage, taxAddDeduct, taxAmount, taxIsActive) VALUES (?, ?, ?, ?, ?)", "FJ VAT " & s, 10, 1, 0, 1)
                wf_ExecuteStatement("INSERT INTO EnquiryProduct (enqID, prodID, epQuantity, epRate, epAmount) VALUES (?, ?, ?, ?, ?)", enqID, gadget, 4, 250, 1000)
                Dim report As String = Nothing
                ' The stamp in the name keeps the template file unique to this run.
                Dim tac As String = Path.Combine(Path.GetTempPath(), "fj" & s & ".tac")
                ' The first line is a marker. QuotationTerms is expected to hold only the typed
                ' term and the single term line (two rows in all).
                File.WriteAllLines(tac, {"<<Terms and Conditions>>", "Work at customer's site"})
                Using dlg As New TestSetup.DialogAnswerer
                    dlg.Handlers(GetType(frmQuotationDetail)) =
                        Sub(f)
                            Dim d As frmQuotationDetail = CType(f, frmQuotationDetail)
                            PickValue(d.cboProduct, widget)
                            ' The product handler is run by hand so the screen takes the widget's
                            ' rate (100) before the quantity 3 is entered.
                            Invoke(d, "cboProduct_SelectionChangeCommitted", d, EventArgs.Empty)
                            d.txtQty.Text = "3"
                            d.btnSave.PerformClick()
                        End Sub
                    dlg.Handlers(GetType(frmQuotationTax)) =
                        Sub(f)
                            Dim t As frmQuotationTax = CType(f, frmQuotationTax)
                            PickValue(t.cboTax, taxID)
                            Invoke(t, "cboTax_SelectionChangeCommitted", t, EventArgs.Empty)
                            t.btnSave.PerformClick()
                            ' The line chosen again brings its tax back, and Ok keeps it.
                            ClickRow(t, t.grdtax, "grdtax_CellClick", 0)
                            Assert.Equal("FJ VAT " & s, t.cboTax.Text)
                            t.btnSave.PerformClick()
                            t.btnClose.PerformClick()
                        End Sub
                    dlg.Handlers(GetType(frmQuotationTerms)) =
                        Sub(f)
                            Dim t As frmQuotationTerms = CType(f, frmQuotationTerms)
                            t.txtTermsCondition.Text = "Delivery within 2 weeks"
                            t.btnSave.PerformClick()
                            ' FileName is set only around the upload click and cleared right
                            ' after, so later file dialogs do not receive this path.
                            dlg.FileName = tac
                            t.tsbUpload.PerformClick()
                            dlg.FileName = Nothing
                            t.btnExit.PerformClick()
                        End Sub
                    dlg.Handlers(GetType(frmReport)) =
                        Sub(f)
                            report = CType(f, frmReport).txtReport.Text
                            ' Print inside the report window is pressed before Close, and the text
                            ' is captured before either.
                            CType(f, frmReport).btnPrint.PerformClick()
                            CType(f, frmReport).btnClose.PerformClick()
                        End Sub

                    ' The three buttons below open the detail, tax and terms screens in turn. Each
                    ' is filled by its handler above.
                    Dim q As frmQuotationHeader = Open(Of frmQuotationHeader)(main, "tsmQuotation")
                    PickValue(q.cboEnquiryNo, enqID)
                    Invoke(q, "cboEnquiryNo_SelectionChangeCommitted", q, EventArgs.Empty)
                    q.btnAdd.PerformClick()
                    q.btnAddTax.PerformClick()
                    q.btnTermConds.PerformClick()
                    ' Billed amount: gadget 1000 + widget 3 × 100 = 1300, plus 10% tax of 130,
                    ' gives 1430.
                    Assert.Equal("1430", q.txtBilledAmount.Text)
                    q.btnSave.PerformClick()
                    ' MAX picks the header just saved for this enquiry, and its number must appear
                    ' in the saved message.
                    Dim qhID As Long = CLng(Scalar("SELECT MAX(qhID) FROM QuotationHeader WHERE enqID = ?", enqID))
                    Assert.Contains(dlg.Seen, Function(t) t.Contains("Quotation No." & qhID & " Saved !"))

                    ' The saved quotation, chosen in the list, comes back with its lines; Print shows it.
                    ClickRow(q, q.grdQuotationHeader, "grdQuotationHeader_CellClick", RowOf(q.grdQuotationHeader, 0, qhID))
                    ' Reloading the saved quotation must bring back both lines, gadget and widget,
                    ' and the same billed amount.
                    Assert.Equal(2, q.grdQuotationDetail.Rows.Count)
                    Assert.Equal("1430", q.txtBilledAmount.Text)
                    ' This is the only Print in the test. The report captured here predates the
                    ' tax change below, so it shows 1430.
                    q.btnPrint.PerformClick()

                    ' The saved tax line narrowed to the widget (300) is saved with its new taxable amount.
                    TestSetup.Drive(Of frmQuotationTax)(dlg,
                        Sub(t)
                            ClickRow(t, t.grdtax, "grdtax_CellClick", 0)
                            ' Item 1 is taken to be the widget. The 300 taxable amount asserted at
                            ' the end depends on that.
                            t.chklstboxProduct.SelectedIndex = 1
                            t.chklstboxProduct.SetItemChecked(1, True)
                            t.btnSave.PerformClick()
                            t.btnClose.PerformClick()
                        End Sub)
                    ' The tax screen is opened again so the Drive handler above can run. Save then
                    ' stores the reopened quotation.
                    q.btnAddTax.PerformClick()
                    q.btnSave.PerformClick()
                End Using
                ' Net amount after narrowing: 1300 + 10% of 300 = 1330.
                Assert.Equal(1330.0, CDbl(Scalar("SELECT qhNetAmount FROM QuotationHeader WHERE enqID = ?", enqID)))
                ' The sum of 1300 shows only one set of lines exists for the enquiry. A second
                ' header with both lines would make it 2600, so the second Save updated the
                ' quotation rather than adding one.
                Assert.Equal(1300.0, CDbl(Scalar("SELECT SUM(qdAmount) FROM QuotationDetails d INNER JOIN QuotationHeader h ON d.qhID = h.qhID WHERE h.enqID = ?", enqID)))
                Assert.Equal(30.0, CDbl(Scalar("SELECT SUM(qtaxAmount) FROM QuotationTax t INNER JOIN QuotationHeader h ON t.qhID = h.qhID WHERE h.enqID = ?", enqID)))
                Assert.Equal(300.0, CDbl(Scalar("SELECT SUM(qtaxTaxableAmount) FROM QuotationTax t INNER JOIN QuotationHeader h ON t.qhID = h.qhID WHERE h.enqID = ?", enqID)))
                Assert.Equal(2L, CLng(Scalar("SELECT COUNT(*) FROM QuotationTerms t INNER JOIN QuotationHeader h ON t.qhID = h.qhID WHERE h.enqID = ?", enqID)))
                Assert.Equal(1L, CLng(Scalar("SELECT COUNT(*) FROM QuotationTerms t INNER JOIN QuotationHeader h ON t.qhID = h.qhID WHERE h.enqID = ? AND t.qtTerms = ?", enqID, "Work at customer's site")))
                Assert.Contains("FJ Widget " & s, report)
                Assert.Contains("Delivery within 2 weeks", report)
                Assert.Contains("Work at customer's site", report)
                ' The pattern allows any spacing between the label and the amount, but requires
                ' two decimals.
                Assert.Matches("Net Amount\s+1430\.00", report)
            End Sub)
    End Sub

    ''' <summary>A template loaded, added to and saved over the same file, the overwrite accepted,
    ''' is written there.</summary>
    <Fact>
    Public Sub J8_Quotation_TemplateSavedOverAFile_WritesTheTerms()
        ' The path is made outside the UI-thread call, so the Finally block can delete the file
        ' even when that call throws.
        Dim tac As String = Path.Combine(Path.GetTempPath(), "fj" & Stamp() & ".tac")
        Try
            TestSetup.RunOnUiThread(
                Sub()
                    Dim main As frmMainEnterprise = OpenMainWindow()
                    ' The file holds the marker line and one old term. The template screen loads
                    ' these before anything is added.
                    File.WriteAllLines(tac, {"<<Terms and Conditions>>", "Old term"})
                    Using dlg As New TestSetup.DialogAnswerer
                        TestSetup.Drive(Of frmQuotationTerms)(dlg,
                            Sub(t)
                                t.txtTermsCondition.Text = "Payment in 30 days"
                                t.btnSave.PerformClick()
                                dlg.FileName = tac
                                t.tsbUpload.PerformClick()
                                dlg.FileName = Nothing
                                ' Mono's save dialog (it opens in the folder just used) is filled
                                ' by a handler, so the answerer's timer is free to answer the
                                ' overwrite prompt its Save raises (OK).
                                dlg.Handlers(GetType(CommonDialog).GetNestedType("DialogForm", Reflection.BindingFlags.NonPublic)) =
                                    Sub(f)
                                        ' The editable combo box is the dialog's file-name box.
                                        ' The drop-down-list one is skipped because it does not
                                        ' accept typed text.
                                        f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = tac
                                        f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                                    End Sub
                                ' This click triggers the save that raises the overwrite prompt,
                                ' which is answered OK.
                                t.tsbSAT.PerformClick()
                                t.btnExit.PerformClick()
                            End Sub)
                        Dim q As frmQuotationHeader = Open(Of frmQuotationHeader)(main, "tsmQuotation")
                        ' The terms screen is opened from the quotation screen, which is when the
                        ' Drive handler above does its work.
                        q.btnTermConds.PerformClick()
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("already exists"))
                    End Using
                    ' The saved file keeps the marker first, then the typed term, then the term
                    ' loaded from the old file.
                    Assert.Equal({"<<Terms and Conditions>>", "Payment in 30 days", "Old term"}, File.ReadAllLines(tac))
                End Sub)
        Finally
            File.Delete(tac)
        End Try
    End Sub

    ''' <summary>A tax added for one enquiry is dropped when another enquiry is picked; the
    ''' quotation saved for that one has no tax.</summary>
    <Fact>
    Public Sub J8_Quotation_AnotherEnquiryPicked_SavesWithoutTheEarlierTax()
        TestSetup.RunOnUiThread(
            Sub()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Dim s As String = Stamp()
                ' Each enquiry gets one line of the same part: the first has 1 × 100 = 100, the
                ' second 2 × 100 = 200.
                Dim firstID As Long = NewEnquiry("FJ QuoteA " & s, 1)
                Dim secondID As Long = NewEnquiry("FJ QuoteB " & s, 1)
                Dim part As Long = NewID("Product", "prodID", "INSERT INTO Product (prodName, prodDescription, prodPrice, prodIsActive) VALUES (?, ?, ?, ?)", "FJ Part " & s, "A part", 100, 1)
                Dim taxID As Long = NewID("Tax", "taxID", "INSERT INTO Tax (taxName, taxPercentage, taxAddDeduct, taxAmount, taxIsActive) VALUES (?, ?, ?, ?, ?)", "FJ GST " & s, 10, 1, 0, 1)
                wf_ExecuteStatement("INSERT INTO EnquiryProduct (enqID, prodID, epQuantity, epRate, epAmount) VALUES (?, ?, ?, ?, ?)", firstID, part, 1, 100, 100)
                wf_ExecuteStatement("INSERT INTO EnquiryProduct (enqID, prodID, epQuantity, epRate, epAmount) VALUES (?, ?, ?, ?, ?)", secondID, part, 2, 100, 200)
                Using dlg As New TestSetup.DialogAnswerer
                    TestSetup.Drive(Of frmQuotationTax)(dlg,
                        Sub(t)
                            PickValue(t.cboTax, taxID)
                            Invoke(t, "cboTax_SelectionChangeCommitted", t, EventArgs.Empty)
                            t.btnSave.PerformClick()
                            t.btnClose.PerformClick()
                        End Sub)
                    Dim q As frmQuotationHeader = Open(Of frmQuotationHeader)(main, "tsmQuotation")
                    PickValue(q.cboEnquiryNo, firstID)
                    Invoke(q, "cboEnquiryNo_SelectionChangeCommitted", q, EventArgs.Empty)
                    q.btnAddTax.PerformClick()
                    ' With 10% tax, 100 becomes 110 for the first enquiry.
                    Assert.Equal("110", q.txtBilledAmount.Text)
                    PickValue(q.cboEnquiryNo, secondID)
                    Invoke(q, "cboEnquiryNo_SelectionChangeCommitted", q, EventArgs.Empty)
                    ' Picking the second enquiry drops the tax, leaving its untaxed 200.
                    Assert.Equal("200", q.txtBilledAmount.Text)
                    q.btnSave.PerformClick()
                    Assert.Contains(dlg.Seen, Function(t) t.Contains(" Saved !"))
                End Using
                Assert.Equal(200.0, CDbl(Scalar("SELECT qhNetAmount FROM QuotationHeader WHERE enqID = ?", secondID)))
                ' No QuotationTax rows belong to the second enquiry's quotation.
                Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM QuotationTax t INNER JOIN QuotationHeader h ON t.qhID = h.qhID WHERE h.enqID = ?", secondID)))
            End Sub)
    End Sub

    <Fact>
    Public Sub J9_Reminder_RaisedByTheMainTimer_OpensTheEnquiry()
        TestSetup.RunOnUiThread(
            Sub()
                ' The due enquiry is made before the main window opens, so the window's reminder
                ' timer finds it already due a minute earlier.
                Dim enqID As Long = NewEnquiry("FJ Remind " & Stamp(), 1)
                Due(enqID, Now.AddMinutes(-1))
                Dim main As frmMainEnterprise = OpenMainWindow()
                Using dlg As New TestSetup.DialogAnswerer
                    ' The wait is capped at 20 seconds. DoEvents lets the timer's Tick run on this
                    ' UI thread, and the 50 ms sleep keeps the loop from spinning.
                    Dim until As Date = Now.AddSeconds(20)
                    While ObjectForm.ObjFrmReminder Is Nothing AndAlso Now < until
                        Application.DoEvents()
                        Threading.Thread.Sleep(50)
                    End While
                    Dim r As frmReminder = CType(ObjectForm.ObjFrmReminder, frmReminder)
                    ' If the timer never raised the reminder window, the loop ends at the cap and
                    ' the test fails here.
                    Assert.NotNull(r)
                    ClickRow(r, r.grdReminder, "grdReminder_CellClick", RowOf(r.grdReminder, 0, enqID))
                    r.tsmEnquiry.PerformClick()
                    Application.DoEvents()
                    ' Opening the enquiry closes or hides the reminder window. Either outcome
                    ' passes.
                    Assert.True(r.IsDisposed OrElse Not r.Visible)
                    Assert.Equal(CStr(enqID), CType(ObjectForm.ObjFrmMyNewEnquiry, frmMyNewEnquiry).txtEnquiryNo.Text)
                    ' The main timer must still be running after the reminder has been handled.
                    Assert.True(main.tmrReminder.Enabled)
                End Using
            End Sub)
    End Sub

    ''' <summary>Snooze moves the reminder on (10 minutes; Tomorrow is 08:00 next day) and takes it
    ''' off the list; Dismiss turns the reminder off.</summary>
    <Fact>
    Public Sub J9_Reminder_SnoozeMovesIt_DismissTurnsItOff()
        TestSetup.RunOnUiThread(
            Sub()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Dim s As String = Stamp()
                Dim tenID As Long = NewEnquiry("FJ Snooze10 " & s, 1)
                Dim tomorrowID As Long = NewEnquiry("FJ SnoozeTmr " & s, 1)
                Dim offID As Long = NewEnquiry("FJ Dismiss " & s, 1)
                Due(tenID, Now.AddMinutes(-2))
                Due(tomorrowID, Now.AddDays(-1))
                Due(offID, Now.AddMinutes(-3))
                Using dlg As New TestSetup.DialogAnswerer
                    ' Three enquiries are due: two and three minutes ago, and a day ago. All three
                    ' are listed when the screen opens.
                    Dim r As frmReminder = Open(Of frmReminder)(main, "tsmMy_Reminder")
                    ' The time is taken before the first snooze and gives the bounds for the
                    ' ten-minute check.
                    Dim before As Date = Now
                    ClickRow(r, r.grdReminder, "grdReminder_CellClick", RowOf(r.grdReminder, 0, tenID))
                    r.tsm10Min.PerformClick()
                    ClickRow(r, r.grdReminder, "grdReminder_CellClick", RowOf(r.grdReminder, 0, tomorrowID))
                    r.tsmTomorrow.PerformClick()
                    ClickRow(r, r.grdReminder, "grdReminder_CellClick", RowOf(r.grdReminder, 0, offID))
                    r.tsmDonotRemind.PerformClick()
                    Assert.Empty(dlg.Seen)
                    For Each id As Long In New Long() {tenID, tomorrowID, offID}
                        Assert.Equal(-1, RowOf(r.grdReminder, 0, id))
                    Next
                    Dim ten As Date = CDate(Scalar("SELECT enqRemindOn FROM Enquiry WHERE enqID = ?", tenID))
                    ' The lower bound is before, cut to the whole minute, plus 10 minutes; the
                    ' upper is before plus 11. With before at 09:41:37, the snoozed time must fall
                    ' between 09:51:00 and 09:52:37. AddMinutes carries past minute 59 into the
                    ' next hour.
                    Assert.InRange(ten, before.Date.AddHours(before.Hour).AddMinutes(before.Minute + 10), before.AddMinutes(11))
                    ' Snoozing to tomorrow gives exactly 08:00 on the next day, even though the
                    ' enquiry was due a day earlier.
                    Assert.Equal(Today.AddDays(1).AddHours(8), CDate(Scalar("SELECT enqRemindOn FROM Enquiry WHERE enqID = ?", tomorrowID)))
                    Assert.False(CBool(Scalar("SELECT enqIsReminderNeeded FROM Enquiry WHERE enqID = ?", offID)))
                    r.btnRefresh.PerformClick()
                    ' After a refresh, the ten-minute enquiry is still not listed, since its new
                    ' time lies in the future.
                    Assert.Equal(-1, RowOf(r.grdReminder, 0, tenID))
                End Using
            End Sub)
    End Sub

    ''' <summary>After a dismiss or a snooze the next row becomes current but no enquiry is picked:
    ''' Do Not Remind pressed again without a click asks for one and changes nothing.</summary>
    <Fact>
    Public Sub J9_Reminder_DoNotRemindAgainWithoutAPick_AsksForOne()
        TestSetup.RunOnUiThread(
            Sub()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Dim s As String = Stamp()
                Dim firstID As Long = NewEnquiry("FJ Off1 " & s, 1)
                Dim secondID As Long = NewEnquiry("FJ Off2 " & s, 1)
                Dim thirdID As Long = NewEnquiry("FJ Off3 " & s, 1)
                Due(firstID, Now.AddMinutes(-3))
                Due(secondID, Now.AddMinutes(-2))
                Due(thirdID, Now.AddDays(-1))
                Using dlg As New TestSetup.DialogAnswerer
                    Dim r As frmReminder = Open(Of frmReminder)(main, "tsmMy_Reminder")
                    ClickRow(r, r.grdReminder, "grdReminder_CellClick", RowOf(r.grdReminder, 0, firstID))
                    ' Dismissing the first enquiry leaves a current row but no picked enquiry.
                    r.tsmDonotRemind.PerformClick()
                    Dim listed As Integer = r.grdReminder.Rows.Count
                    r.tsmDonotRemind.PerformClick()
                    ' The second press without a click sets the error provider's text on the grid
                    ' and must not remove a row.
                    Assert.Equal("Please select enquiry", r.errProvider.GetError(r.grdReminder))
                    Assert.Equal(listed, r.grdReminder.Rows.Count)
                    ' A snoozed reminder stays on when Do Not Remind follows without a pick.
                    ClickRow(r, r.grdReminder, "grdReminder_CellClick", RowOf(r.grdReminder, 0, secondID))
                    ' Snoozing also leaves no pick, so the Do Not Remind that follows must change
                    ' nothing.
                    r.tsm10Min.PerformClick()
                    listed = r.grdReminder.Rows.Count
                    r.tsmDonotRemind.PerformClick()
                    Assert.Equal(listed, r.grdReminder.Rows.Count)
                    Assert.Empty(dlg.Seen)
                    ' Only the first enquiry's reminder is off. The snoozed one and the untouched
                    ' day-old one stay on, and the latter is still listed.
                    Assert.False(CBool(Scalar("SELECT enqIsReminderNeeded FROM Enquiry WHERE enqID = ?", firstID)))
                    Assert.True(CBool(Scalar("SELECT enqIsReminderNeeded FROM Enquiry WHERE enqID = ?", secondID)))
                    Assert.True(CBool(Scalar("SELECT enqIsReminderNeeded FROM Enquiry WHERE enqID = ?", thirdID)))
                    Assert.True(RowOf(r.grdReminder, 0, thirdID) >= 0)
                End Using
            End Sub)
    End Sub

#Region "Helpers"
    ''' <summary>
    ''' Dates are passed as formatted strings. Status 0 is the open state the tests check for after
    ''' a re-open. The address is the same for every enquiry made here.
    ''' </summary>
    Private Shared Function NewEnquiry(ByVal Name As String, ByVal EmpID As Long) As Long
        Return NewID("Enquiry", "enqID", "INSERT INTO Enquiry (enqDate, enqTime, empID, enqName, enqAddress, enqStatus_syscID) VALUES (?, ?, ?, ?, ?, 0)",
                     Format(Today, "yyyy-MM-dd"), Format(Now, "yyyy-MM-dd HH:mm:ss"), EmpID, Name, "1 High St")
    End Function

    Private Shared Function NewEmployee(ByVal Name As String) As Long
        ' The login ID repeats the name, which carries the test's stamp.
        Return NewID("Employee", "empID", "INSERT INTO Employee (empName, empLoginID, empPassword, profID, empIsActive) VALUES (?, ?, ?, ?, ?)", Name, Name, "x", 1, 1)
    End Function

    ''' <summary>An admin's enquiry closed as Booked (500) with one ordered product.</summary>
    Private Shared Function NewBooking(ByVal Name As String) As Long
        ' The booked state is written straight to the table: status 1, today's status date and a
        ' 500 booked amount. The order line is product 1 at 1 × 500 = 500.
        Dim id As Long = NewEnquiry(Name, 1)
        wf_ExecuteStatement("UPDATE Enquiry SET enqStatus_syscID = 1, enqStatusDate = ?, enqBookedAmount = 500 WHERE enqID = ?", Format(Today, "yyyy-MM-dd"), id)
        wf_ExecuteStatement("INSERT INTO OrderProduct (enqID, prodID, opQuantity, opRate, opAmount) VALUES (?, ?, ?, ?, ?)", id, 1, 1, 500, 500)
        Return id
    End Function

    ''' <summary>A next follow-up with the reminder on, due at RemindOn (as frmFollowupDetails writes it).</summary>
    Private Shared Sub Due(ByVal EnqID As Long, ByVal RemindOn As Date)
        ' The follow-up time and RemindOn get the same value with seconds set to 00. The reminder
        ' flag is switched on at the same time.
        wf_ExecuteStatement("UPDATE Enquiry SET enqNextFupDate = ?, enqNextFupTime = ?, enqNextFupRemarks = ?, enqIsReminderNeeded = 1, enqRemindBefore_syscID = 8, enqRemindOn = ? WHERE enqID = ?",
                            Format(RemindOn, "yyyy-MM-dd"), Format(RemindOn, "yyyy-MM-dd HH:mm:00"), "call back", Format(RemindOn, "yyyy-MM-dd HH:mm:00"), EnqID)
    End Sub

    ''' <summary>The grid row whose cell Column holds Value, or -1.</summary>
    Private Shared Function RowOf(ByVal Grid As DataGridView, ByVal Column As Integer, ByVal Value As Long) As Integer
        For Each row As DataGridViewRow In Grid.Rows
            ' AndAlso stops before CLng when the cell is DBNull or Nothing, so empty cells are
            ' skipped. A non-numeric value still throws on conversion. The first matching row is
            ' returned.
            If Not IsDBNull(row.Cells(Column).Value) AndAlso row.Cells(Column).Value IsNot Nothing AndAlso CLng(row.Cells(Column).Value) = Value Then Return row.Index
        Next
        Return -1
    End Function

    ''' <summary>Makes the row current and runs the screen's CellClick handler for it.</summary>
    Private Shared Sub ClickRow(ByVal Screen As Form, ByVal Grid As DataGridView, ByVal Handler As String, ByVal Row As Integer)
        ' A missing row fails here with the grid's name, before any row index is used.
        Assert.True(Row >= 0, Grid.Name & " does not list the row")
        CurrentRow(Grid, Row)
        ' The column in the event arguments comes from the current cell set on the line above, so
        ' the handler receives a column that exists.
        Invoke(Screen, Handler, Grid, New DataGridViewCellEventArgs(Grid.CurrentCell.ColumnIndex, Row))
    End Sub

#End Region

End Class
