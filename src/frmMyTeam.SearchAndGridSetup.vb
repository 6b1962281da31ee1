' Drives the enquiry search and team view of this form. It builds SQL text from form fields and
' the current employee id, fills DataTables through clsDataStore.Access, and binds them to the
' grids and the tree. wp_GiveHeaderName runs row-less queries so each grid has its named columns,
' and the styling methods then reach those columns by position, so a SELECT column order and its
' index-based styling must change together. Clicking an enquiry row stores its id in wl_enqID,
' which the attachment viewer and the follow-up query use to find files and rows. Most methods
' catch their own exceptions and show them in a message box titled EQMS.
Imports System.Data.SqlClient
Imports System.IO


Partial Public Class frmMyTeam
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'This Function is Used For Checking the COntrol Of Grid When User Click on it.
    Private Sub grdEnquiry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEnquiry.CellClick
        Try

            ' The rights check runs before anything else, including the empty-grid test below.
            wp_CheckRightsOnGridClick()
            ' With no rows there is no current row, so reading CurrentRow.Index below would fail;
            ' leaving early keeps the detail panels as they were.
            If grdEnquiry.RowCount = 0 Then Exit Sub
            ' Column 0 holds enqID in every enquiry SELECT this form binds. It is stored before
            ' the three calls below so that they work on the newly clicked enquiry, not the one
            ' shown before.
            wl_enqID = CInt(grdEnquiry.Item(0, grdEnquiry.CurrentRow.Index).Value)
            ' Clearing comes before retrieving and filling, so values from the previous enquiry do
            ' not stay in fields the new one leaves empty.
            wp_Clear()
            wp_Retrieve()
            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click 'Handles Close Button 
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    'This Function For doing Searching operation.
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' The builder is created outside the Try, so an error while constructing it is not caught
        ' by this handler.
        Dim lo_ConditionBuilder As New ClsConditionBuilder
        Try
            Dim ls_BaseQuery As String = String.Empty
            ' The base query has no WHERE; the builder joins the conditions added below onto it,
            ' and GetQuery returns the combined text.
            ls_BaseQuery = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time],enqName,enqContactPerson,enqAddress,enqmoblie,enqemail FROM Enquiry"
            lo_ConditionBuilder.BaseQuery = ls_BaseQuery

            ' The employee filter is added on every search, so results never include other
            ' employees' enquiries whatever the other boxes hold.
            lo_ConditionBuilder.Add("empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpId, Nothing, True)
            ' Empty boxes add no condition. Quotes are doubled before trimming so the text can sit
            ' inside a quoted SQL literal, for example "O'Brien " becomes "O''Brien". A box
            ' holding only spaces is not "", so it still adds a condition on the empty trimmed
            ' text.
            If txtSName.Text <> "" Then lo_ConditionBuilder.Add("enqName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Trim(txtSName.Text.Replace("'", "''")), Nothing, True)
            If txtSContactPerson.Text <> "" Then lo_ConditionBuilder.Add("enqcontactperson", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Trim(txtSContactPerson.Text.Replace("'", "''")), Nothing, True)
            If txtSAddress.Text <> "" Then lo_ConditionBuilder.Add("enqAddress", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Trim(txtSAddress.Text.Replace("'", "''")), Nothing, True)
            If txtSTelephone.Text <> "" Then lo_ConditionBuilder.Add("enqTelephone", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Trim(txtSTelephone.Text.Replace("'", "''")), Nothing, True)
            If txtSMobileNo.Text <> "" Then lo_ConditionBuilder.Add("enqmoblie", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Trim(txtSMobileNo.Text.Replace("'", "''")), Nothing, True)
            If txtSEmail.Text <> "" Then lo_ConditionBuilder.Add("enqemail", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Trim(txtSEmail.Text.Replace("'", "''")), Nothing, True)
            If txtSWebsite.Text <> "" Then lo_ConditionBuilder.Add("enqWebsite", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, Trim(txtSWebsite.Text.Replace("'", "''")), Nothing, True)
            ' A combo with no selected item has a SelectedValue of Nothing and adds no filter;
            ' btnShowAll_Click relies on this when it resets both combos.
            If Not IsNothing(cboSCustomerType.SelectedValue) Then lo_ConditionBuilder.Add("enqCustType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSCustomerType.SelectedValue, Nothing, True)
            If Not IsNothing(cboSRegion.SelectedValue) Then lo_ConditionBuilder.Add("enqRegion_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSRegion.SelectedValue, Nothing, True)

            ' The final SQL is run and bound in one step; errors from the query are reported
            ' inside wp_FillSearchData, not here.
            wp_FillSearchData(lo_ConditionBuilder.GetQuery)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
    ''' <summary>
    ''' The parameter has no declared type, so it arrives as Object and is passed as it is to
    ''' FillStatement.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)
        'Function For Filling Search Data.
        Try
            Dim Resultdatatable As DataTable = clsDataStore.Access.FillStatement(ls_SQL)
            ' Binding the new table replaces whatever list the grid showed before, whether from
            ' Show All, an earlier search or wp_FillData.
            grdEnquiry.DataSource = Resultdatatable
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click 'This button Handler is For Removing the Search Result.
        Try
            Dim ls_SQL As String = String.Empty
            ' Show All lists every enquiry of wl_EmpId in ascending id order, with no status
            ' filter, unlike wp_FillData, which keeps only status 0 and sorts newest first.
            ls_SQL = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time],enqName,enqContactPerson,enqAddress,enqmoblie,enqemail " & _
                          " FROM Enquiry WHERE empid =" & wl_EmpId & " Order by EnqId"
            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

            ' The search boxes are emptied after the grid is refilled, so a later Search starts
            ' again from the employee filter alone.
            txtSAddress.Text = ""
            txtSContactPerson.Text = ""
            txtSEmail.Text = ""
            txtSMobileNo.Text = ""
            txtSName.Text = ""
            txtSTelephone.Text = ""
            txtSWebsite.Text = ""

            If cboSCustomerType.Items.Count > 0 Then
                ' Two assignments are made in turn. When the combo ends up with no selected item,
                ' its SelectedValue is Nothing and btnSearch adds no filter for it.
                cboSCustomerType.SelectedValue = 0
                cboSCustomerType.SelectedValue = -1
            End If

            If cboSRegion.Items.Count > 0 Then
                cboSRegion.SelectedValue = 0
                cboSRegion.SelectedValue = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub wp_ViewAttachFile()
        'This function is used to view the amterial file
        Try

            Dim ls_fileex As String
            Dim ls_sfile As String


            ' A grid with no rows has no current row to read the file name from.
            If grdAttachment.RowCount = 0 Then
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation, "EQMS")
                Exit Sub
            End If

            ' Only the root DMS folder is checked here. If the file itself is missing under it,
            ' File.Copy throws and the Catch shows the message.
            ls_fileex = BasCommon.DMSPath

            If Directory.Exists(ls_fileex) = False Then
                MsgBox("Please select DMS Path, contact your system administrator", MsgBoxStyle.Exclamation, "EQMS")
                Exit Sub
            End If

            If grdAttachment.RowCount > 0 Then
                ' The source path is built from the DMS root, the enquiry id and the file name in
                ' column 0; for enquiry 42 and "quote.pdf" it ends in
                ' \EQMS_DMS\Enquiry\42\quote.pdf.
                ls_sfile = BasCommon.DMSPath & "\EQMS_DMS\Enquiry\" & wl_enqID & "\" & grdAttachment.CurrentRow.Cells(0).Value

                ' Each enquiry gets its own temp folder, so files with the same name from
                ' different enquiries do not collide.
                If IO.Directory.Exists("C:\Temp\EQMS_DMS\" & wl_enqID) = False Then
                    Directory.CreateDirectory("C:\Temp\EQMS_DMS\" & wl_enqID)
                End If

                ' A copy is made only when no file of that name is already in the enquiry's temp
                ' folder. An existing file with the same name there is opened as it is.
                If IO.File.Exists("C:\Temp\EQMS_DMS\" & wl_enqID & "\" & grdAttachment.CurrentRow.Cells(0).Value) = False Then
                    IO.File.Copy(ls_sfile, "C:\Temp\EQMS_DMS\" & wl_enqID & "\" & grdAttachment.CurrentRow.Cells(0).Value)
                End If


                ' The local copy, not the DMS file, is opened, so the program registered for its
                ' extension edits only the temp copy.
                Process.Start("C:\Temp\EQMS_DMS\" & wl_enqID & "\" & grdAttachment.CurrentRow.Cells(0).Value)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    'This function is For giving the width of Product Detail Grid
    Private Sub wp_AddTableStylesToProduct()
        Try
            ' Indices 0 to 3 match the Product Name, Quantity, Rate and Amount columns of the
            ' product query in wp_GiveHeaderName; this runs only after that table is bound,
            ' because before binding the columns do not exist and the first line throws.
            With grdProductDetails

                .Columns(0).HeaderText = "Product Name"
                .Columns(0).ReadOnly = True
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).Width = 100
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Quantity"
                .Columns(1).ReadOnly = True
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).Width = 50
                ' Quantity, Rate and Amount are right-aligned as numbers, while the name stays
                ' left-aligned.
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(2).HeaderText = "Rate"
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 50
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(3).HeaderText = "Amount"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 100
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub wp_CheckRightsOnLoad() 'This function is Used for Chekcing the Rights on Load.
        Try
            If ObjectForm.gl_ProfileID = -1 Then
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
  
    ''' <summary>
    ''' Builds a three-level tree: the logged-in employee, each team that employee owns, and under
    ''' each team the owner first and then its members. Nodes are appended to tvMyTeam without
    ''' clearing it, so each call adds another root node.
    ''' </summary>
    Private Sub wp_CreateTreeView()
        Dim ds_TeamRecords As DataTable
        Dim ds_TeamMemberRecords As DataTable
        Dim ds_EmployeeRecords As DataTable
        Dim dr_TeamRow As DataRow
        Dim dr_TeamMemberRow As DataRow
        Dim dr_EmpRow As DataRow
        Dim ls_SQL As String
        Dim nodeEmployee As TreeNode
        Dim nodeTeam As TreeNode
        Dim nodeTeamEmployee As TreeNode

        Try
            ls_SQL = "SELECT empName,empID FROM Employee WHERE empID =" & ObjectForm.gl_EmpID
            ds_EmployeeRecords = clsDataStore.Access.FillStatement(ls_SQL)

            For Each dr_EmpRow In ds_EmployeeRecords.Rows
                nodeEmployee = tvMyTeam.Nodes.Add(dr_EmpRow.Item("empName"))
                ' Employee nodes carry the bare employee id as Tag.
                nodeEmployee.Tag = dr_EmpRow.Item("empID")

                ' The team query depends only on ObjectForm.gl_EmpID, so it runs again for each
                ' employee row returned above.
                ls_SQL = "SELECT tID,tName FROM Team WHERE empID =" & ObjectForm.gl_EmpID
                ds_TeamRecords = clsDataStore.Access.FillStatement(ls_SQL)
                For Each dr_TeamRow In ds_TeamRecords.Rows
                    nodeTeam = nodeEmployee.Nodes.Add(dr_TeamRow.Item("tName"))
                    nodeTeam.Text = dr_TeamRow.Item("tName")
                    ' Team tags get a "T" prefix, for example team 7 becomes "T7", which tells
                    ' them apart from employee nodes whose tags are bare ids.
                    nodeTeam.Tag = "T" & dr_TeamRow.Item("tid")

                    ls_SQL = "SELECT Employee.empName FROM Team LEFT JOIN Employee ON Team.empID = Employee.empID WHERE Team.empID =" & ObjectForm.gl_EmpID & _
                                " AND Team.tid=" & dr_TeamRow.Item("tid")
                    ' The node is created with the id as text and then renamed; its Tag keeps the
                    ' owner's id like other employee nodes.
                    nodeTeamEmployee = nodeTeam.Nodes.Add(ObjectForm.gl_EmpID)
                    ' The owner name comes from a LEFT JOIN of Team to Employee for this team,
                    ' with " (Owner)" appended.
                    nodeTeamEmployee.Text = clsDataStore.Access.GetSingleValue(ls_SQL) & " (Owner)"
                    nodeTeamEmployee.Tag = ObjectForm.gl_EmpID

                    ' The INNER JOIN leaves out member rows whose empID has no matching Employee
                    ' row.
                    ls_SQL = "SELECT TeamEmployee.teID, TeamEmployee.tID, Employee.empName,Employee.empID FROM TeamEmployee " & _
                        "INNER JOIN Employee ON TeamEmployee.empID = Employee.empID WHERE tID=" & dr_TeamRow.Item("tID")
                    ds_TeamMemberRecords = clsDataStore.Access.FillStatement(ls_SQL)
                    For Each dr_TeamMemberRow In ds_TeamMemberRecords.Rows
                        nodeTeamEmployee = nodeTeam.Nodes.Add(dr_TeamMemberRow.Item("empid"))
                        nodeTeamEmployee.Text = dr_TeamMemberRow.Item("empName")
                        nodeTeamEmployee.Tag = dr_TeamMemberRow.Item("empid")
                    Next
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            dr_TeamRow = Nothing
            dr_TeamMemberRow = Nothing
            dr_EmpRow = Nothing
            ls_SQL = Nothing
            ds_TeamRecords = Nothing
            ds_TeamMemberRecords = Nothing
            nodeEmployee = Nothing
        End Try

    End Sub
    Private Sub wp_CheckRightsOnGridClick()

    End Sub
    ''' <summary>
    ''' Styles grdEnquiry by column position for the nine-column layout that wp_GiveHeaderName and
    ''' wp_FillData select: id, date, time, CusID, name, contact, address, mobile, email. It must
    ''' run after the grid is bound.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        'Function for adding the table style

        Try
            With grdEnquiry
                'enqID,enqDate,enqTime,CusID,enqName,enqContactPerson,enqAddress,enqmoblie,enqemail 
                .Columns(0).HeaderText = "Enquiry No."
                .Columns(0).Width = 90
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Date"
                .Columns(1).Width = 90
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Time"
                .Columns(2).Width = 120
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Column 3 holds CusID; it stays in the bound table but is hidden from the user.
                .Columns(3).Visible = False

                .Columns(4).HeaderText = "Customer Name"
                .Columns(4).Width = 150
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                .Columns(5).HeaderText = "Contact Person Name"
                .Columns(5).Width = 150
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Address"
                .Columns(6).Width = 120
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Mobile No"
                .Columns(7).Width = 100
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).HeaderText = "Email ID"
                .Columns(8).Width = 100
                .Columns(8).ReadOnly = True
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
    Private Sub wp_ViewLinkfile()
        Try
            Dim ls_strPath As String
            If grdFollowupLink.RowCount = 0 Then
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation, "EQMS")
                Exit Sub
            End If
            If grdFollowupLink.RowCount > 0 Then
                ' The column is read by its header text, which is the alias "File Path" from the
                ' EnquiryLink query in wp_GiveHeaderName.
                ls_strPath = grdFollowupLink.CurrentRow.Cells("File Path").Value
                ' Linked files open from their stored path as they are, unlike attachments, which
                ' are first copied to a temp folder.
                If File.Exists(ls_strPath) = True Then
                    Process.Start(ls_strPath)
                Else
                    MsgBox("Please Check the File Path. File is Moved or Deleted.", MsgBoxStyle.Exclamation, "EQMS")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub wp_GiveHeaderName() 'This function is For giving the width of Different Detail Grid.
        Try

            'REM Give Name of All Table Here
            Dim ls_SQL As String

            ' "WHERE 1 <> 1" matches no rows, so the query returns only the column schema; the
            ' grid gets named columns before any enquiry is chosen.
            ls_SQL = "SELECT eaFileName as [File Name],eaDate as [Date],eaRemarks as [Remarks] FROM EnquiryAttachment WHERE 1 <> 1"
            ' The form-level table is passed to FillStatement and then bound, so the grid shows
            ' that table.
            clsDataStore.Access.FillStatement(ls_SQL, dt_FollowUpAttachment)
            grdAttachment.DataSource = dt_FollowUpAttachment

            ls_SQL = "SELECT  elDate as [File Date],elFilePath as [File Path],elFileName as [File Name],elRemarks as [Remarks] FROM EnquiryLink WHERE 1 <> 1"
            clsDataStore.Access.FillStatement(ls_SQL, dt_FollowupLink)
            grdFollowupLink.DataSource = dt_FollowupLink

            ls_SQL = "SELECT Product.prodName AS [Product Name], EnquiryProduct.epQuantity AS [Quantity], " & _
                        " EnquiryProduct.epRate AS [Rate], EnquiryProduct.epAmount AS [Amount] FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID WHERE 1 <> 1"

            clsDataStore.Access.FillStatement(ls_SQL, dt_ProductDetail)
            grdProductDetails.DataSource = dt_ProductDetail
            ' Product styling runs only after the product table is bound, since it reaches columns
            ' by index.
            wp_AddTableStylesToProduct()

            ls_SQL = "SELECT Product.prodName AS [Product Name], OrderProduct.opQuantity AS [Quantity], " & _
                        " OrderProduct.opRate AS [Rate], OrderProduct.opAmount AS [Amount] FROM Product INNER JOIN OrderProduct ON Product.prodID = OrderProduct.prodID WHERE 1 <> 1"

            clsDataStore.Access.FillStatement(ls_SQL, dt_OrderProductDetail)
            grdOrderProduct.DataSource = dt_OrderProductDetail

            ls_SQL = String.Empty
            ' This schema query has the same nine columns as wp_FillData, which wp_AddTableStyles
            ' expects.
            ls_SQL = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime,CusID,enqName,enqContactPerson,enqAddress,enqmoblie,enqemail " & _
                     "FROM Enquiry WHERE 1 <> 1 Order by EnqID"
            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            wp_AddTableStyles()

            ls_SQL = String.Empty
            ls_SQL = "SELECT Followup.fupDate AS [FollowUp Date]," & ClsFieldParser.FormatTimeField("Followup.fupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [FollowUp Time], usrChild.usrcName AS [FollowUp Type], Followup.fupRemarks AS [FollowUp Remarks] " & _
                     "FROM Followup LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID WHERE enqID = " & wl_enqID
            grdFollowUp.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Both this method and wp_FillTeamName write to lblEmpName, so the label shows whichever of
    ''' them ran last.
    ''' </summary>
    Private Sub wp_FillEmployeeName() 'Function to Fill Employee Name
        Try
            Dim ls_EmpName As String
            Dim ls_SQL As String

            ls_SQL = "SELECT empName FROM Employee WHERE empID =" & wl_EmpId
            ' The name comes from GetSingleValue and is shown after "Employee : ", for example
            ' "Employee : " followed by the name.
            ls_EmpName = clsDataStore.Access.GetSingleValue(ls_SQL)
            lblEmpName.Text = "Employee : " & ls_EmpName

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
    Private Sub wp_FillTeamName() 'Function to team Name
        Try
            Dim ls_EmpName As String
            Dim ls_SQL As String

            ' The team name is read by wl_TeamID and shown after "Team : ".
            ls_SQL = "SELECT tName FROM Team WHERE tID =" & wl_TeamID
            ls_EmpName = clsDataStore.Access.GetSingleValue(ls_SQL)
            lblEmpName.Text = "Team : " & ls_EmpName


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
    ''' <summary>
    ''' Loads the enquiries of wl_EmpId whose enqStatus_syscID is 0, newest first by id. It clears
    ''' the detail fields first so they do not show the previous selection.
    ''' </summary>
    Private Sub wp_FillData()
        Dim ls_SQL As String
        Try
            wp_Clear()
            ls_SQL = String.Empty
            ls_SQL = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime,CusID,enqName, enqContactPerson,enqAddress,enqmoblie,enqemail " & _
                     " FROM Enquiry " & _
                     " WHERE empID =" & wl_EmpId & " AND Enquiry.enqStatus_syscID=0 Order by EnqID desc"
            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            ' Styling is applied again after the new bind, since the grid's columns come from the
            ' newly bound table.
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try


    End Sub
  
End Class
