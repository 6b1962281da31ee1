' Tests of the Product, Customer and Tax masters (J17, J18, J21: frmProduct, frmCustomer, frmTax):
' each form is opened from Organization > Master of the Enterprise main window (the administrator
' signed in, TestSetup.OpenMainWindow), its fields filled and its own toolbar buttons / grid handler /
' IMaster members run against the database: a new row is saved, edited, an empty or duplicate name
' is refused, a row in use is not deleted and an unused row is.
' The tests reach the controls by name (Controls.Find, ToolStrip items, reflection); message boxes
' are answered by TestSetup.DialogAnswerer.
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The Collection attribute puts this class in xUnit's "Database" collection, so its tests never
''' run in parallel with other tests of that collection, which read and write the same tables.
''' </summary>
<Collection("Database")>
Public Class MasterFormsTests

    <Fact>
    Public Sub ProductMaster_SavesEditsRefusesAndDeletes()
        RunOnUiThread(
            Sub()
                ' Later lookups find the saved row again by this exact name, so the id lookup and
                ' the COUNT of 1 further down assume no other Product row carries the same name.
                Dim name As String = "UT Product " & Stamp()
                ' Using disposes the form and the DialogAnswerer at the end of the block, even if
                ' an assertion throws; dlg is read later through its Seen list.
                Using f As Form = FromMenu("tsmOrg_Product"), dlg As New DialogAnswerer
                    f.Show()
                    ' DoEvents lets the shown form process its pending load and layout messages
                    ' before Covered measures control bounds.
                    Application.DoEvents()
                    ' An empty string means that, with the search box expanded, no visible control
                    ' beside it is overlapped.
                    Assert.Equal("", Covered(f))

                    ' An empty name is refused and nothing is written.
                    Assert.False(Master(f).wf_Isvalid())
                    ' ErrorOf reads the text the form's ErrorProvider holds for txtName; a
                    ' non-empty text shows that validation marked the field, not just returned
                    ' False.
                    Assert.NotEqual("", ErrorOf(f, "txtName"))

                    ' Save a new row.
                    Box(f, "txtName").Text = name
                    Box(f, "txtCode").Text = "C-1"
                    ' The apostrophes check that text containing single quotes is saved unchanged;
                    ' the next assertion compares it, read back through the row's id.
                    Box(f, "txtDescription").Text = "O'Brien's widget"
                    Box(f, "txtPrice").Text = "12.5"
                    Press(f, "btnSave")
                    Dim id As Long = CLng(Scalar("SELECT prodID FROM Product WHERE prodName = '" & name & "'"))
                    Assert.Equal("O'Brien's widget", Scalar("SELECT prodDescription FROM Product WHERE prodID = " & id))
                    Assert.Equal(12.5, CDbl(Scalar("SELECT prodPrice FROM Product WHERE prodID = " & id)))
                    ' chkIsActive was never touched, so True here is what a new product gets by
                    ' default.
                    Assert.True(CBool(Scalar("SELECT prodIsActive FROM Product WHERE prodID = " & id)))

                    ' The same name again is refused.
                    Box(f, "txtName").Text = name
                    Assert.False(Master(f).wf_Isvalid())
                    ' wp_Clear is called after the refused duplicate so that text is not left in
                    ' the form when the grid row is picked next.
                    Master(f).wp_Clear()

                    ' Pick it in the grid, edit and save.
                    SelectGridRow(f, "grdProduct", id)
                    ' The name in txtName proves that clicking the grid row loaded that row's
                    ' values into the fields.
                    Assert.Equal(name, Box(f, "txtName").Text)
                    Box(f, "txtPrice").Text = "20"
                    Check(f, "chkIsActive").Checked = False
                    Press(f, "btnSave")
                    Assert.Equal(20.0, CDbl(Scalar("SELECT prodPrice FROM Product WHERE prodID = " & id)))
                    Assert.False(CBool(Scalar("SELECT prodIsActive FROM Product WHERE prodID = " & id)))
                    ' A count of 1 shows the second save updated the existing row instead of
                    ' inserting another with the same name.
                    Assert.Equal(1L, CLng(Scalar("SELECT COUNT(1) FROM Product WHERE prodName = '" & name & "'")))

                    ' A product on an enquiry is not deleted; once unused it is.
                    Dim useID As Long = Insert("INSERT INTO EnquiryProduct(enqID, prodID, epQuantity, epRate, epAmount) VALUES(0, " & id & ", 1, 1, 1)")
                    ' Finally removes the referencing row even when an assertion fails, so the
                    ' product can still be deleted afterward.
                    Try
                        SelectGridRow(f, "grdProduct", id)
                        Press(f, "btnDelete")
                        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(1) FROM Product WHERE prodID = " & id)))
                        ' The refusal must also be shown to the user: some message box text seen
                        ' by the answerer contains "Cannot Delete".
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("Cannot Delete"))
                    Finally
                        clsDataStore.Access.DeleteStatement("DELETE FROM EnquiryProduct WHERE epID = " & useID)
                    End Try
                    ' The row is picked again so the delete acts on this id now that nothing
                    ' refers to it.
                    SelectGridRow(f, "grdProduct", id)
                    Press(f, "btnDelete")
                    Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM Product WHERE prodID = " & id)))
                    f.Close()
                End Using
                Forget()
            End Sub)
    End Sub

    <Fact>
    Public Sub CustomerMaster_SavesEditsRefusesAndDeletes()
        RunOnUiThread(
            Sub()
                Dim name As String = "UT Customer " & Stamp()
                ' The customer type is created for this test (parent 1, active) so the combo can
                ' offer it; the outer Finally deletes it whatever the outcome.
                Dim typeID As Long = Insert("INSERT INTO usrChild(usrpID, usrcName, usrcIsActive) VALUES(1, 'UT Type " & Stamp() & "', 1)")
                Try
                    Using f As Form = FromMenu("tsmOrg_Customer"), dlg As New DialogAnswerer
                        f.Show()
                        Application.DoEvents()
                        Assert.Equal("", Covered(f))

                        ' A name of only spaces must be refused like an empty one, so validation
                        ' has to trim it before checking.
                        Box(f, "txtName").Text = "   "
                        Press(f, "btnSave")
                        Assert.NotEqual("", ErrorOf(f, "txtName"))

                        Box(f, "txtName").Text = name
                        Box(f, "txtContactPerson").Text = "Ann"
                        Box(f, "txtMobileNo").Text = "9800000001"
                        Box(f, "txtEmail").Text = "ann@example.com"
                        PickValue(Combo(f, "cboCustType"), typeID)
                        Press(f, "btnSave")
                        Dim id As Long = CLng(Scalar("SELECT cusID FROM Customer WHERE cusName = '" & name & "'"))
                        Assert.Equal(typeID, CLng(Scalar("SELECT cusType_usrcID FROM Customer WHERE cusID = " & id)))
                        ' The region combo was left untouched, so the saved region id is 0.
                        Assert.Equal(0L, CLng(Scalar("SELECT cusRegion_usrcID FROM Customer WHERE cusID = " & id)))
                        Assert.Equal("9800000001", Scalar("SELECT cusMobileNo FROM Customer WHERE cusID = " & id))

                        Box(f, "txtName").Text = name
                        Assert.False(Master(f).wf_Isvalid())
                        Master(f).wp_Clear()

                        SelectGridRow(f, "grdCustomer", id)
                        Assert.Equal("Ann", Box(f, "txtContactPerson").Text)
                        Assert.Equal(CInt(typeID), CInt(Combo(f, "cboCustType").SelectedValue))
                        ' The type is made inactive directly in the database while the customer
                        ' still refers to it; the next pick shows how the form treats it.
                        clsDataStore.Access.UpdateStatement("UPDATE usrChild SET usrcIsActive = 0 WHERE usrcID = " & typeID)
                        Box(f, "txtContactPerson").Text = "Bob"
                        Press(f, "btnSave")
                        Assert.Equal("Bob", Scalar("SELECT cusContactPerson FROM Customer WHERE cusID = " & id))

                        ' Its type, made inactive since, is not in the list; the next save keeps it.
                        SelectGridRow(f, "grdCustomer", id)
                        ' After reloading, the combo has no selection (-1), yet the save below
                        ' keeps typeID, so an unselected combo does not overwrite the stored type.
                        Assert.Equal(-1, Combo(f, "cboCustType").SelectedIndex)
                        Box(f, "txtContactPerson").Text = "Cy"
                        Press(f, "btnSave")
                        Assert.Equal(typeID, CLng(Scalar("SELECT cusType_usrcID FROM Customer WHERE cusID = " & id)))

                        ' An enquiry pointing at the customer must block deletion; the inner
                        ' Finally removes it before the real delete.
                        Dim enqID As Long = Insert("INSERT INTO Enquiry(cusID, enqName) VALUES(" & id & ", 'UT')")
                        Try
                            SelectGridRow(f, "grdCustomer", id)
                            Press(f, "btnDelete")
                            Assert.Equal(1L, CLng(Scalar("SELECT COUNT(1) FROM Customer WHERE cusID = " & id)))
                        Finally
                            clsDataStore.Access.DeleteStatement("DELETE FROM Enquiry WHERE enqID = " & enqID)
                        End Try
                        SelectGridRow(f, "grdCustomer", id)
                        Press(f, "btnDelete")
                        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM Customer WHERE cusID = " & id)))
                        f.Close()
                    End Using
                Finally
                    ' This runs after the Using block has disposed the form, so the customer is
                    ' already gone when its type row is deleted.
                    clsDataStore.Access.DeleteStatement("DELETE FROM usrChild WHERE usrcID = " & typeID)
                    Forget()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub TaxMaster_SavesEditsRefusesAndDeletes()
        RunOnUiThread(
            Sub()
                Dim name As String = "UT Tax " & Stamp()
                Using f As Form = FromMenu("tsmOrg_Tax"), dlg As New DialogAnswerer
                    f.Show()
                    Application.DoEvents()
                    Assert.Equal("", Covered(f))

                    ' An empty tax form is invalid before anything is typed.
                    Assert.False(Master(f).wf_Isvalid())

                    Box(f, "txtName").Text = name
                    ' A non-numeric percentage makes the form invalid even though a name is set.
                    Box(f, "txtPercentage").Text = "abc"
                    Assert.False(Master(f).wf_Isvalid())
                    Box(f, "txtPercentage").Text = "12.5"
                    ' Deduct is stored as taxAddDeduct = False; Add is stored as True, as checked
                    ' after the edit.
                    Radio(f, "rdoDeduct").Checked = True
                    Press(f, "btnSave")
                    Dim id As Long = CLng(Scalar("SELECT taxID FROM Tax WHERE taxName = '" & name & "'"))
                    Assert.Equal(12.5, CDbl(Scalar("SELECT taxPercentage FROM Tax WHERE taxID = " & id)))
                    Assert.False(CBool(Scalar("SELECT taxAddDeduct FROM Tax WHERE taxID = " & id)))
                    Assert.True(CBool(Scalar("SELECT taxIsActive FROM Tax WHERE taxID = " & id)))

                    Box(f, "txtName").Text = name
                    Assert.False(Master(f).wf_Isvalid())
                    Master(f).wp_Clear()

                    SelectGridRow(f, "grdTax", id)
                    Assert.True(Radio(f, "rdoDeduct").Checked)
                    ' A percentage of 0 with an amount of 50 must save the fixed amount 50.
                    Box(f, "txtPercentage").Text = "0"
                    Box(f, "txtAmount").Text = "50"
                    Radio(f, "rdoAdd").Checked = True
                    Press(f, "btnSave")
                    Assert.Equal(50.0, CDbl(Scalar("SELECT taxAmount FROM Tax WHERE taxID = " & id)))
                    Assert.True(CBool(Scalar("SELECT taxAddDeduct FROM Tax WHERE taxID = " & id)))

                    ' A quotation line using this tax blocks its deletion; qhID 0 is enough for
                    ' the reference.
                    Dim useID As Long = Insert("INSERT INTO QuotationTax(qhID, taxID, qtaxTaxableAmount, qtaxPercentage, qtaxAmount) VALUES(0, " & id & ", 0, 0, 50)")
                    Try
                        SelectGridRow(f, "grdTax", id)
                        Press(f, "btnDelete")
                        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(1) FROM Tax WHERE taxID = " & id)))
                    Finally
                        clsDataStore.Access.DeleteStatement("DELETE FROM QuotationTax WHERE qtaxID = " & useID)
                    End Try
                    SelectGridRow(f, "grdTax", id)
                    Press(f, "btnDelete")
                    Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM Tax WHERE taxID = " & id)))
                    f.Close()
                End Using
                Forget()
            End Sub)
    End Sub

#Region "Helpers"

    ''' <summary>Organization > Master > the item: the screen it opens in the main window.</summary>
    Private Shared Function FromMenu(ByVal item As String) As Form
        ' OpenMainWindow gives the signed-in main window, and Open(Of Form) returns the screen its
        ' menu item opens.
        Return Open(Of Form)(OpenMainWindow(), item)
    End Function

    Private Shared Function Master(ByVal f As Form) As EQMS.IMaster
        ' CType throws InvalidCastException if the form does not implement IMaster, which fails
        ' the test early.
        Return CType(f, EQMS.IMaster)
    End Function

    Private Shared Function Check(ByVal f As Form, ByVal name As String) As CheckBox
        ' CType throws if the found control is not a CheckBox.
        Return CType(Find(f, name), CheckBox)
    End Function

    Private Shared Function Radio(ByVal f As Form, ByVal name As String) As RadioButton
        Return CType(Find(f, name), RadioButton)
    End Function

    ''' <summary>Opens the search box as a click on its header does; names the controls beside it that it then covers.</summary>
    Private Shared Function Covered(ByVal f As Form) As String
        ' box is typed Object, so Expanded and Bounds are bound late at run time, which needs
        ' Option Strict Off in this file.
        Dim box As Object = Find(f, "SearchBox")
        box.Expanded = True
        Application.DoEvents()
        Dim names As String = ""
        ' Only the form's direct child controls are checked, not nested ones; e.g. a visible
        ' btnSave whose bounds meet the box adds "btnSave ".
        For Each c As Control In f.Controls
            If c IsNot box AndAlso c.Visible AndAlso c.Bounds.IntersectsWith(box.Bounds) Then names &= c.Name & " "
        Next
        Return names
    End Function

    Private Shared Function ErrorOf(ByVal f As Form, ByVal name As String) As String
        ' Field reads the form's errProvider member; GetError returns an empty string when no
        ' error is set on the control.
        Return CType(Field(f, "errProvider"), ErrorProvider).GetError(Find(f, name))
    End Function

    ''' <summary>Makes the grid row holding the id (hidden column 0) current and runs the form's CellClick handler.</summary>
    Private Shared Sub SelectGridRow(ByVal f As Form, ByVal gridName As String, ByVal id As Long)
        ' The handler name is built from the grid's name, e.g. "grdTax" gives "grdTax_CellClick";
        ' CInt throws OverflowException if the id exceeds the Int32 range.
        ClickRow(f, CType(Find(f, gridName), DataGridView), gridName & "_CellClick", CInt(id))
    End Sub

#End Region

End Class
