' Loads an enquiry-history grid and three search filter lists from the database. wp_Fill picks one
' of three enquiry queries by wl_ModID, binds the result to grdEnquiry, then calls
' wp_AddTableStyles, which formats the grid by column position. Both methods branch on wl_ModID,
' so the column layout follows the same mode as the query. Region, customer-type and status lists
' are then bound to their combo boxes, each left with nothing selected.
Imports VB = Microsoft.VisualBasic
Imports EQMS.ClsFieldParser
Partial Public Class frmEnquiryHistory
    Inherits System.Windows.Forms.Form


    Private Sub wp_Fill()
        Dim stSQL As String = ""

        Try


            ' wl_ModID picks the scope: 41 lists the signed-in employee's own enquiries, 34 lists
            ' every enquiry, and 52 lists the team's. Any other value leaves stSQL empty when it
            ' reaches FillStatement.
            Select Case wl_ModID
                Case 41

                    Me.Text = "My Enquiry History"
                    ' Each branch selects the same ten columns in the same order, because
                    ' wp_AddTableStyles styles them by index 0 to 9. enqTime is formatted as hours
                    ' and minutes with a colon and aliased enqtime.
                    stSQL = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime,CusID,enqName, Employee.empName,enqContactPerson,enqAddress,enqmoblie,enqemail " & _
                         " FROM Enquiry " & _
                         " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                         " WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & " ORDER BY EnqID DESC"


                Case 34

                    Me.Text = "Organization Enquiry History"
                    ' The suffix is added to the label's current text, so each call to wp_Fill
                    ' appends it once more.
                    lblProDet.Text = lblProDet.Text + " (Organization)"
                    stSQL = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime,CusID,enqName, Employee.empName,enqContactPerson,enqAddress,enqmoblie,enqemail " & _
                        " FROM Enquiry " & _
                        " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                        " ORDER BY EnqID DESC"

                Case 52  '**********Team Task History

                    Me.Text = "Team Enquiry History"
                    lblProDet.Text = lblProDet.Text + " (Team)"
                    ' The first half lists enquiries of employees in teams whose Team.empID is the
                    ' signed-in employee, and the second half adds that employee's own. UNION
                    ' drops duplicate rows, so each enquiry is listed once. The
                    ' final ORDER BY sorts the combined result.
                    stSQL = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime,CusID,enqName, Employee.empName,enqContactPerson,enqAddress,enqmoblie,enqemail " & _
                            " FROM ((Enquiry " & _
                            " LEFT JOIN Employee ON Employee.empID = Enquiry.empID)" & _
                            " LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) " & _
                            " LEFT JOIN Team ON Team.tID = TeamEmployee.tID " & _
                            " WHERE Team.empID = " & ObjectForm.gl_EmpID & " UNION " & _
                            " SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime,CusID,enqName, Employee.empName,enqContactPerson,enqAddress,enqmoblie,enqemail " & _
                            " FROM Enquiry " & _
                            " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                            " WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & " ORDER BY EnqID DESC"


            End Select
            ' The grid must be bound before styling, since wp_AddTableStyles reads columns that
            ' only exist once the data source is set.
            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(stSQL)
            wp_AddTableStyles()
            '*****Regions*****
            stSQL = "SELECT usrcID, usrcName from usrChild " & "Where usrpID = " & enumUserLookup.ulRegion & "" & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"

            ' Only active region entries are listed, sorted by name.
            cboSRegion.DataSource = clsDataStore.Access.FillStatement(stSQL)
            cboSRegion.DisplayMember = "usrcName"
            cboSRegion.ValueMember = "usrcID"
            ' Setting index 0 and then -1 leaves the bound combo with no selection. The Count
            ' check matters because setting SelectedIndex to 0 on an empty ComboBox throws.
            If cboSRegion.Items.Count > 0 Then
                cboSRegion.SelectedIndex = 0
                cboSRegion.SelectedIndex = -1
            End If

            '*****Customer Type*****
            stSQL = "SELECT usrcID, usrcName from usrChild " & "Where usrpID = " & enumUserLookup.ulCustomerType & "" & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"

            ' Customer types are loaded the same way as regions: active entries only, sorted by
            ' name.
            cboSCustomerType.DataSource = clsDataStore.Access.FillStatement(stSQL)
            cboSCustomerType.DisplayMember = "usrcName"
            cboSCustomerType.ValueMember = "usrcID"
            If cboSCustomerType.Items.Count > 0 Then
                cboSCustomerType.SelectedIndex = 0
                cboSCustomerType.SelectedIndex = -1
            End If

            '*****Status******
            stSQL = "SELECT syscID,syscName FROM sysChild " & _
                    "WHERE syspID = " & enumDefaultLookup.lookupEnquiryStatus & " UNION " & _
                    " SELECT '0','Open' FROM sysChild"

            ' The list holds the enquiry-status entries plus a literal '0', 'Open' row. The
            ' literal is selected once per sysChild row, and UNION reduces those copies to one. If
            ' sysChild is empty, no Open row appears.
            cboSStatus.DataSource = clsDataStore.Access.FillStatement(stSQL)
            cboSStatus.DisplayMember = "syscName"
            cboSStatus.ValueMember = "syscID"
            ' Here the list is cleared straight to -1 without first selecting index 0.
            If cboSStatus.Items.Count > 0 Then cboSStatus.SelectedIndex = -1


        Catch exp As Exception
            ' Any failure is shown in a message box and then swallowed, so controls after the
            ' failing step stay unfilled.
            MsgBox(exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub


    ''' <summary>
    ''' Column indexes match the query's select list: 0 enqID, 1 enqDate, 2 enqtime, 3 CusID, 4
    ''' enqName, 5 empName, 6 contact person, 7 address, 8 mobile, 9 email.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Dim lo_DGrid As DataGridView
        Try
            lo_DGrid = grdEnquiry
            With lo_DGrid
                .Columns(0).HeaderText = "Enquiry No."
                .Columns(0).Width = 90
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).HeaderText = "Date"
                .Columns(1).Width = 90
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' For editions 1, 2 and 6 the time column is hidden. For every other edition it is
                ' given a header and made read-only.
                Select Case modLogin.lg_Edition
                    Case 1, 2, 6
                        .Columns(2).Visible = False
                    Case Else
                        .Columns(2).HeaderText = "Time"
                        .Columns(2).Width = 120
                        .Columns(2).ReadOnly = True
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select
                ' CusID is kept in the bound data but not shown.
                .Columns(3).Visible = False
                .Columns(4).HeaderText = "Name"
                .Columns(4).Width = 150
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' In mode 41 every row belongs to the signed-in employee, so the employee column
                ' is hidden. Other mode values leave column 5 with its default header.
                Select Case wl_ModID
                    Case 41
                        .Columns(5).Visible = False
                    Case 34, 52
                        .Columns(5).HeaderText = "Employee"
                        .Columns(5).Width = 150
                        .Columns(5).ReadOnly = True
                        .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select
                .Columns(6).HeaderText = "Contact Person Name"
                .Columns(6).Width = 150
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(7).HeaderText = "Address"
                .Columns(7).Width = 120
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(8).HeaderText = "Mobile No"
                .Columns(8).Width = 100
                .Columns(8).ReadOnly = True
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(9).HeaderText = "Email ID"
                .Columns(9).Width = 100
                .Columns(9).ReadOnly = True
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            lo_DGrid = Nothing
        Catch exp As Exception
            ' An error here, such as the grid having fewer than ten columns, is reported and
            ' swallowed, so any columns after the failing one stay unstyled.
            MsgBox(exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try


    End Sub
End Class
