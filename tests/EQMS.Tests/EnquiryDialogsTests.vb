' Tests of the enquiry sub-dialogs: closure (frmUpdateEnquiry), quotation line (frmQuotationDetail)
' and quotation viewer (frmReport); the link dialogs are the J2 and J3 tests'. Each test
' makes the rows it needs with clsDataStore.Access, opens the dialog as its caller does (the same
' properties), fills its controls and runs its own handlers (toolbar buttons).
' Needs the SQL Server stand-in with the schema (EQMS.ini is written by TestSetup.WriteIni); message
' boxes are answered by TestSetup.DialogAnswerer.
Imports System.Windows.Forms
Imports Xunit
Imports EQMS

''' <summary>
''' Two xUnit facts drive the enquiry sub-dialogs from code on the UI thread. Each fact writes the
''' INI, inserts its own rows marked with a fresh stamp, and shows the form. It then pumps messages,
''' sets the form's controls, presses its buttons, and reads the results back from the database or
''' from the DataTable it handed in. The closure fact repeats the same steps for three statuses,
''' using a new enquiry each time. The quotation fact passes one line table through an add dialog
''' and then an edit dialog, and then seeds a saved quotation for the viewer.
''' </summary>
Public Class EnquiryDialogsTests

    <Fact>
    Public Sub UpdateEnquiry_ClosesAsBookedLostAndCancelled()
        TestSetup.RunOnUiThread(
            Sub()
                TestSetup.WriteIni()
                Dim s As String = Stamp()
                Dim prodID As Long = Insert("INSERT INTO Product(prodName, prodPrice, prodIsActive) VALUES('UT Prod " & s & "', 10, 1)")
                ' A payment-type row under usrpID 10, picked only in the booked pass.
                Dim payID As Long = Insert("INSERT INTO usrChild(usrpID, usrcName, usrcIsActive) VALUES(10, 'UT Cash " & s & "', 1)")
                ' Each of status 1, 2 and 3 gets its own new enquiry, line and reason, so one pass
                ' never sees the closure made by an earlier pass.
                For Each status As Long In New Long() {1, 2, 3}
                    Dim enqID As Long = Insert("INSERT INTO Enquiry(enqDate, enqName, empID, enqStatus_syscID) VALUES('" & Format(Today, "yyyy-MM-dd") & "', 'UT Closure " & s & "', 1, 0)")
                    ' The line is stored at rate 10, quantity 2 and amount 20. The booked pass
                    ' later raises the quantity to 3, which gives 30.
                    Insert("INSERT INTO EnquiryProduct(enqID, prodID, epQuantity, epRate, epAmount) VALUES(" & enqID & ", " & prodID & ", 2, 10, 20)")
                    ' Reasons: usrpID 5 booked, 6 lost, 7 cancelled.
                    Dim reasonID As Long = Insert("INSERT INTO usrChild(usrpID, usrcName, usrcIsActive) VALUES(" & (4 + status) & ", 'UT Reason " & s & "', 1)")
                    ' Precondition: the enquiry, stored with status 0, is in the open list before
                    ' the dialog runs.
                    Assert.Equal(1L, CLng(Scalar(OpenListSql(enqID))))

                    Using f As New frmUpdateEnquiry, dlg As New TestSetup.DialogAnswerer
                        ' StaticID is set before Show, so the dialog has the enquiry id when it
                        ' loads.
                        f.StaticID = enqID
                        f.Show()
                        ' DoEvents drains the pending window messages so the form has settled
                        ' before its controls are set from code.
                        Application.DoEvents()
                        Combo(f, "cboStatus").SelectedValue = CInt(status)
                        ' Messages are pumped again so that whatever the status change set off has
                        ' run before a reason is picked.
                        Application.DoEvents()
                        PickValue(Combo(f, "cboReason"), reasonID)
                        Box(f, "txtRemarks").Text = "customer's call"
                        If status = 1 Then
                            ' The line's qty is changed in the grid table: amount and booked amount follow.
                            Dim lines As DataTable = CType(CType(Find(f, "grdProduct"), DataGridView).DataSource, DataTable)
                            ' The bound DataTable is changed directly, not the grid cell: 3 x 10
                            ' puts 30 into txtBookedAmount without a Save.
                            lines.Rows(0)("opQuantity") = 3
                            Assert.Equal("30", Box(f, "txtBookedAmount").Text)
                            PickValue(Combo(f, "cboPaymentType"), payID)
                            ' This is typed as text and read back as the double 12.5 from
                            ' enqAmountPaid.
                            Box(f, "txtAmountPaid").Text = "12.5"
                        End If
                        Press(f, "btnSave")
                    End Using

                    ' Out of the open list frmEnquiryStatus shows, and the closure recorded.
                    Assert.Equal(0L, CLng(Scalar(OpenListSql(enqID))))
                    Assert.Equal(status, CLng(Scalar("SELECT enqStatus_syscID FROM Enquiry WHERE enqID = " & enqID)))
                    Assert.Equal(reasonID, CLng(Scalar("SELECT enqReason_usrcID FROM Enquiry WHERE enqID = " & enqID)))
                    ' .Date drops any time part the column holds, so only the day is compared with
                    ' Today.
                    Assert.Equal(Today, CDate(Scalar("SELECT enqStatusDate FROM Enquiry WHERE enqID = " & enqID)).Date)
                    Assert.Equal("customer's call", CStr(Scalar("SELECT enqStatusRemarks FROM Enquiry WHERE enqID = " & enqID)))
                    If status = 1 Then
                        Assert.Equal(30.0, CDbl(Scalar("SELECT enqBookedAmount FROM Enquiry WHERE enqID = " & enqID)))
                        Assert.Equal(12.5, CDbl(Scalar("SELECT enqAmountPaid FROM Enquiry WHERE enqID = " & enqID)))
                        Assert.Equal(payID, CLng(Scalar("SELECT enqPaymentType_usrcID FROM Enquiry WHERE enqID = " & enqID)))
                        ' The order line is found by enquiry, product and the changed quantity 3.
                        ' Its amounts must sum to 30, which is 3 x 10.
                        Assert.Equal(30.0, CDbl(Scalar("SELECT SUM(opAmount) FROM OrderProduct WHERE enqID = " & enqID & " AND prodID = " & prodID & " AND opQuantity = 3")))
                    Else
                        ' A lost or cancelled closure keeps the booked amount at 0 and copies no
                        ' lines into OrderProduct.
                        Assert.Equal(0.0, CDbl(Scalar("SELECT enqBookedAmount FROM Enquiry WHERE enqID = " & enqID)))
                        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM OrderProduct WHERE enqID = " & enqID)))
                    End If
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub QuotationDetail_AddsAndEditsALine_AndReportShowsTheTotal()
        TestSetup.RunOnUiThread(
            Sub()
                TestSetup.WriteIni()
                Dim s As String = Stamp()
                ' The price 4.5 and the description are what the add dialog is checked to copy
                ' into txtRate and ProdDescription.
                Dim prodID As Long = Insert("INSERT INTO Product(prodName, prodDescription, prodPrice, prodIsActive) VALUES('UT QProd " & s & "', 'Blue widget', 4.5, 1)")
                ' The same DataTable instance goes to both dialogs and is read after each one, so
                ' the rows the dialogs write are found here.
                Dim lines As DataTable = LineTable()

                ' Add: the product brings its price, amount = qty x rate.
                Using f As New frmQuotationDetail, dlg As New TestSetup.DialogAnswerer
                    ' StaticID 0 opens the dialog for a new line.
                    f.StaticID = 0
                    f.tblQuotDetail = lines
                    f.Show()
                    Application.DoEvents()
                    PickValue(Combo(f, "cboProduct"), prodID)
                    ' Setting SelectedValue from code does not raise SelectionChangeCommitted, so
                    ' the handler is invoked by name with a null sender.
                    Invoke(f, "cboProduct_SelectionChangeCommitted", Nothing, EventArgs.Empty)
                    Assert.Equal("4.5", Box(f, "txtRate").Text)
                    Box(f, "txtQty").Text = "4"
                    Press(f, "btnSave")
                    ' dlg.Seen is joined into the failure message, so a failed save shows the
                    ' message boxes it raised.
                    Assert.True(f.ChangeFlag, String.Join(" / ", dlg.Seen))
                End Using
                Assert.Equal(1, lines.Rows.Count)
                Dim row As DataRow = lines.Rows(0)
                Assert.Equal(prodID, CLng(row("ProdID")))
                Assert.Equal("UT QProd " & s, CStr(row("ProdName")))
                Assert.Equal("Blue widget", CStr(row("ProdDescription")))
                ' 4 x 4.5 = 18.
                Assert.Equal(18.0, CDbl(row("Amount")))

                ' Edit the same line.
                Using f As New frmQuotationDetail, dlg As New TestSetup.DialogAnswerer
                    ' The edit dialog is keyed by the line's auto-increment QDetailStaticID, which
                    ' the primary key in LineTable keeps unique.
                    f.StaticID = CLng(row("QDetailStaticID"))
                    f.tblQuotDetail = lines
                    f.Show()
                    Application.DoEvents()
                    ' The dialog is loaded from the table row, so the quantity 4 from the add
                    ' shows here.
                    Assert.Equal("4", Box(f, "txtQty").Text)
                    Box(f, "txtRate").Text = "5"
                    Press(f, "btnSave")
                    Assert.True(f.ChangeFlag, String.Join(" / ", dlg.Seen))
                End Using
                Assert.Equal(1, lines.Rows.Count)
                ' The same DataRow object was updated in place: rate 5 x quantity 4 = 20, and
                ' there is still only one row.
                Assert.Equal(20.0, CDbl(row("Amount")))

                ' The viewer shows the saved quotation, its line and total.
                Dim enqID As Long = Insert("INSERT INTO Enquiry(enqDate, enqName, empID, enqStatus_syscID) VALUES('" & Format(Today, "yyyy-MM-dd") & "', 'UT Quote " & s & "', 1, 0)")
                ' The header totals are stored as given: gross 20 plus tax 2.5 makes net 22.5, the
                ' figure the viewer's text is searched for.
                Dim qhID As Long = Insert("INSERT INTO QuotationHeader(qhNo, qhDate, enqID, qhGrossAmount, qhTaxAmount, qhNetAmount, qhName, qhAddress) VALUES(0, '" & Format(Today, "yyyy-MM-dd") & "', " & enqID & ", 20, 2.5, 22.5, 'UT Quote " & s & "', 'Main Road')")
                Insert("INSERT INTO QuotationDetails(qhID, prodID, qdQty, qdRate, qdAmount, qdUnit, qdDescription) VALUES(" & qhID & ", " & prodID & ", 4, 5, 20, 'nos.', 'Blue widget')")
                Insert("INSERT INTO QuotationTerms(qhID, qtTerms) VALUES(" & qhID & ", 'Delivery in 2 weeks')")
                Using f As New frmReport, dlg As New TestSetup.DialogAnswerer
                    ' wl_ID names the QuotationHeader row the viewer loads.
                    f.wl_ID = qhID
                    f.Show()
                    Application.DoEvents()
                    Dim text As String = Box(f, "txtReport").Text
                    Assert.Contains("UT Quote " & s, text)
                    Assert.Contains("UT QProd " & s, text)
                    Assert.Contains("Delivery in 2 weeks", text)
                    ' Format(22.5, "0.00") gives 22.50 where the decimal separator is a point. The
                    ' point is escaped because in a regular expression it matches any character,
                    ' and \s+ allows any spacing after the label.
                    Assert.Matches("Net Amount\s+" & Format(22.5, "0.00").Replace(".", "\."), text)
                End Using
            End Sub)
    End Sub

#Region "Helpers"

    ' frmEnquiryStatus's open list (module 11), narrowed to one enquiry, as a count.
    Private Shared Function OpenListSql(ByVal enqID As Long) As String
        ' A count of 1 means the enquiry is open with status 0. The closure fact expects this
        ' count to fall from 1 to 0.
        Return "SELECT COUNT(1) FROM Enquiry WHERE Enquiry.enqStatus_syscID = 0 AND Enquiry.enqID = " & enqID
    End Function

    ' frmQuotationHeader's line table (TableFormat).
    Private Shared Function LineTable() As DataTable
        ' The columns and defaults give a new row zero quantities and amounts, empty names, unit
        ' nos. and IsDeleted False.
        Dim dt As New DataTable
        dt.Columns.Add("QDetailStaticID", GetType(Int64))
        ' AutoIncrement from seed 1 gives the first row made through NewRow the QDetailStaticID 1.
        dt.Columns("QDetailStaticID").AutoIncrement = True
        dt.Columns("QDetailStaticID").AutoIncrementSeed = 1
        ' The primary key lets Rows.Find look up a line by QDetailStaticID and rejects a duplicate
        ' id.
        dt.PrimaryKey = New DataColumn() {dt.Columns("QDetailStaticID")}
        dt.Columns.Add("QDID", GetType(Int64)).DefaultValue = 0
        dt.Columns.Add("ProdID", GetType(Int64)).DefaultValue = 0
        dt.Columns.Add("ProdName", GetType(String)).DefaultValue = ""
        dt.Columns.Add("ProdDescription", GetType(String)).DefaultValue = ""
        dt.Columns.Add("qdUnit", GetType(String)).DefaultValue = "nos."
        dt.Columns.Add("Qty", GetType(Double)).DefaultValue = 0
        dt.Columns.Add("Rate", GetType(Double)).DefaultValue = 0
        dt.Columns.Add("Amount", GetType(Double)).DefaultValue = 0
        dt.Columns.Add("IsDeleted", GetType(Boolean)).DefaultValue = False
        Return dt
    End Function

#End Region

End Class
