Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form
    Implements IMaster
    'Declere a private/public variables

    'Method for validating the controls on the form
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

        Try
            'Assume that the information is valid
            wf_Isvalid = True

            'Check whether Login ID is entered or not
            If Trim(txtLogin.Text) = "" Then
                'If Login ID is not entered then set return value false and display error message
                wf_Isvalid = False
                errProvider.SetError(txtLogin, "Please enter the Login ID.")
                txtLogin.Focus()
                ''The record typically resides on the "Login" page
                utcEmployee.Tabs(2).Selected = True
            Else
                errProvider.SetError(txtLogin, "")
            End If

            'Check whether Password is entered or not
            If Trim(txtPassword.Text) = "" Then
                'If Password is not entered then set return value false and display error message
                wf_Isvalid = False
                errProvider.SetError(txtPassword, "Please enter the Password.")
                txtPassword.Focus()
                ''The record typically resides on the "Login" page
                utcEmployee.Tabs(2).Selected = True
            Else
                errProvider.SetError(txtPassword, "")
            End If

            'Check whether Profile is Selectsed or not
            If IsNothing(cboProfile.SelectedValue) = True Then
                'If Profile is not Selectsed then set return value false and display error message
                wf_Isvalid = False
                errProvider.SetError(cboProfile, "Please select the Profile.")
                cboProfile.Focus()
                ''The record typically resides on the "Login" page
                utcEmployee.Tabs(2).Selected = True
            Else
                errProvider.SetError(cboProfile, "")
            End If

            'Check whether Employee Name is entered or not
            If Trim(txtName.Text) = "" Then
                'If Employee Name is not entered then set return value false and display error message
                wf_Isvalid = False
                errProvider.SetError(txtName, "Please enter the Employee Name.")
                txtName.Focus()
                ''The record typically resides on the "General" page
                utcEmployee.Tabs(0).Selected = True
            Else
                errProvider.SetError(txtName, "")
            End If

            ''''If Leaving Date is not given then,it assumes that the employee is still on the roll and is not on leave
            ''''So,Leaving Date Should be Greater Than from the Joining date,IF THE EMPLOYEE IS RELIEVED
            If dtpLeavingDate.Checked = True Then
                If dtpLeavingDate.Value < dtpJoiningDate.Value Then
                    wf_Isvalid = False
                    errProvider.SetError(dtpLeavingDate, "Please enter Leaving Date Greater Than Joining Date")
                    dtpLeavingDate.Focus()
                    ''The record typically resides on the "General" page
                    utcEmployee.Tabs(0).Selected = True
                Else
                    errProvider.SetError(dtpLeavingDate, "")
                End If
            End If


            'If we found that information is invalid then exit from this method with return value false.
            If wf_Isvalid = False Then
                Exit Function
            End If

            'Return value is True means the information is valid. 
            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            Exit Function
        End Try

    End Function

    'Method for add  record
    Private Sub wp_Add() Implements IMaster.wp_Add
        Dim wdr_Row As DataRow
        Dim wl_Cnt As Long
        Dim wi_tmpLicCount, wi_tmpCurLicCount As Integer
        Dim ls_count As String = String.Empty
        Dim ld_JoiningDate As String
        Dim ld_LeavingDate As String
        Dim ls_Name As String
        Dim ls_Address As String
        Dim ls_TelNo As String
        Dim ls_MobNo As String
        Dim ls_Email As String
        Dim ls_LeaveReason As String
        Dim ls_remarks As String
        wi_tmpCurLicCount = 0
        wi_tmpLicCount = 0

        Dim oTras As New clsDataStore.Access.Transaction

        Try
            If Not lg_LicenseType = 0 Then
                ls_count = String.Empty
                ls_count = "SELECT COUNT(empID) FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True)
                wi_tmpCurLicCount = clsDataStore.Access.GetSingleValue(ls_count)


                wi_tmpLicCount = BasCommon.og_License.NoOfUsers
                If wi_tmpCurLicCount >= wi_tmpLicCount Then
                    MsgBox("You have reached the maximum limit of " & wi_tmpLicCount & " user license." & vbNewLine _
                           & "To buy additional user license kindly contact Contoso Tech Ltd.", MsgBoxStyle.Critical, "EQMS")
                    Exit Sub
                End If
            End If


            ld_JoiningDate = "'" & Format(dtpJoiningDate.Value.Date, "yyyy-MM-dd") & "'"
            If dtpLeavingDate.Checked = False Then
                ld_LeavingDate = "NULL"
            Else
                ld_LeavingDate = "'" & Format(dtpLeavingDate.Value.Date, "yyyy-MM-dd") & "'"
            End If
            If txtName.Text = "" Then
                ls_Name = ""
            Else
                ls_Name = Trim(txtName.Text.Replace("'", "''"))
            End If

            If txtAddress.Text = "" Then
                ls_Address = ""
            Else
                ls_Address = Trim(txtAddress.Text.Replace("'", "''"))
            End If
            If txtTelNo.Text = "" Then
                ls_TelNo = ""
            Else
                ls_TelNo = Trim(txtTelNo.Text.Replace("'", "''"))
            End If
            If txtMobNo.Text = "" Then
                ls_MobNo = ""
            Else
                ls_MobNo = Trim(txtMobNo.Text.Replace("'", "''"))
            End If
            If txtEmail.Text = "" Then
                ls_Email = ""
            Else
                ls_Email = Trim(txtEmail.Text.Replace("'", "''"))
            End If
            If IsNothing(cboLeaveReason.SelectedValue) = True Then
                ls_LeaveReason = 0
            Else
                ls_LeaveReason = cboLeaveReason.SelectedValue
            End If
            If txtRemarks.Text = "" Then
                ls_remarks = ""
            Else
                ls_remarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If

            If Not txtLogin.Text = "" Then
                If (wf_CheckLoginIdExist("SELECT empid FROM Employee WHERE empLoginID ='" & Trim(txtLogin.Text.Replace("'", "''")) & "'") = True) Then
                    errProvider.SetError(txtLogin, "LoginID already exist.")
                    utcEmployee.Tabs(2).Selected = True
                    Exit Sub
                Else
                    errProvider.SetError(txtLogin, "")
                End If
            End If

            oTras.BeginTransaction()

            'Insert entered value into Employee table
            wl_EmpID = oTras.InsertStatement(" INSERT INTO Employee(empName, empAddress, empTelNo, empMobileNo, empEmail, empJoinDate, empLeaveDate, empReason_usrcID, empRemarks,empLoginID,empPassword,profID,empIsActive)" _
                                + " VALUES('" & ls_Name & "', '" _
                                           & ls_Address & "', '" _
                                           & ls_TelNo & "'," _
                                           & " '" & ls_MobNo & "', '" _
                                           & ls_Email & "', " _
                                           & ld_JoiningDate & ", " _
                                           & ld_LeavingDate & "," _
                                           & " '" & ls_LeaveReason & "', '" _
                                           & ls_remarks & "','" _
                                           & txtLogin.Text.Replace("'", "''") & "','" _
                                           & txtPassword.Text.Replace("'", "''") & "'," _
                                           & cboProfile.SelectedValue & ",'" & chkIsActive.CheckState & "')")

            'To save data form odt_team to AdhocTeam 
            'Loop through odt_Team till end of the table
            For Each wdr_Row In odt_Team.Rows
                'First check whether the record is for insert or delete
                'If Flag is False then it is not for delete and there for this is for insert
                If wdr_Row.Item("IsDeleted") = False Then
                    'Insert entered value into AdhocTeam table
                    wl_Cnt = oTras.InsertStatement(" INSERT INTO AdhocTeam(AttReportingTo_EmpID,Tid) VALUES(" _
                                                         & wl_EmpID & "," & wdr_Row.Item("tid") & ")")
                End If
            Next

            'To save data form odt_Employee to AdhocEmployee 
            'Loop through odt_Employee till end of the table
            For Each wdr_Row In odt_Employee.Rows
                'First we have to check whether the record is for insert or delete
                'If Flag is False then it is not for delete and there for this is for insert
                If wdr_Row.Item("IsDeleted") = False Then
                    'Insert entered value into AdhocEmployee table
                    wl_Cnt = oTras.InsertStatement(" INSERT INTO AdhocEmployee(AteReportingTo_EmpID,empid) VALUES(" _
                                                         & wl_EmpID & "," & wdr_Row.Item("empid") & ")")
                End If
            Next

            oTras.CommitTransaction()

            'Display Message after addition of record
            MsgBox("Record Saved !", MsgBoxStyle.Information, "EQMS")

            wp_Fill()

            'Call the Cls Procedure
            wp_Clear()

        Catch ex As Exception
            oTras.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

            Exit Sub
        End Try


    End Sub

    'Method for clear control 
    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try

            wl_EmpID = 0
            txtName.Text = ""
            lblDisplay.Text = ""
            txtAddress.Text = ""
            txtTelNo.Text = ""
            txtMobNo.Text = ""
            txtEmail.Text = ""
            txtRemarks.Text = ""
            txtLogin.Text = ""
            txtPassword.Text = ""
            dtpJoiningDate.Value = Today()
            dtpLeavingDate.Value = Today()
            dtpLeavingDate.Checked = False
            chkIsActive.CheckState = CheckState.Checked
            odt_Team.Clear()
            odt_Employee.Clear()
            If cboLeaveReason.Items.Count > 0 Then
                cboLeaveReason.SelectedIndex = 0
                cboLeaveReason.SelectedIndex = -1
            End If
            If cboProfile.Items.Count > 0 Then
                cboProfile.SelectedIndex = 0
                cboProfile.SelectedIndex = -1
            End If

            txtName.Focus()

            errProvider.SetError(txtName, "")
            errProvider.SetError(txtLogin, "")
            errProvider.SetError(txtPassword, "")
            errProvider.SetError(cboProfile, "")
            errProvider.SetError(dtpLeavingDate, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            Exit Sub
        End Try

    End Sub

    'Method for delete record 
    Private Sub wp_Delete() Implements IMaster.wp_Delete
        Try
            Dim ls_sql As String
            Dim i As Integer

            If clsDataStore.Access.IsExists("Empid", "followup", "THEMPLOYEE =" & wl_EmpID) = False And _
                clsDataStore.Access.IsExists("AccID", "AccountDetails", "AcctTrainer =" & wl_EmpID) = False Then

                'Build query for deleting the employee
                ls_sql = "DELETE FROM Employee WHERE empID=" & wl_EmpID

                i = clsDataStore.Access.DeleteStatement(ls_sql)

                If i > 0 Then
                    MsgBox("Record Deleted Succesfully.", MsgBoxStyle.Information)
                    wp_Fill()
                    wp_AddtableStyles()
                    'Call the Cls Procedure
                    wp_Clear()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            Exit Sub
        End Try
    End Sub

    'Method for edit record  
    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim wdr_Row As DataRow
        Dim ls_JoiningDate As String
        Dim ls_LeavingDate As String
        Dim wl_Cnt As Long
        Dim wl_Cnt_AteID As Long
        Dim oTas As New clsDataStore.Access.Transaction
        Dim wi_tmpLicCount As Integer

        Dim ls_LoginCheckString As String
        Dim ls_Name As String
        Dim ls_Address As String
        Dim ls_TelNo As String
        Dim ls_MobNo As String
        Dim ls_Email As String
        Dim ls_LeaveReason As String
        Dim ls_remarks As String
        ls_LoginCheckString = String.Empty
        wi_tmpLicCount = 0

        Try

            If Not lg_LicenseType = 0 Then
                wi_tmpLicCount = BasCommon.og_License.NoOfUsers

                'Checking user is authorized to Active the Employee by checking
                'number of user license remaining or not(license Details)
                If bw_flag = False And chkIsActive.CheckState = CheckState.Checked Then
                    MsgBox("You have reached the maximum limit of " & wi_tmpLicCount & " user license." & vbNewLine _
                           & "To buy additional user license kindly contact Contoso Tech Ltd.", MsgBoxStyle.Critical, "EQMS")
                    Exit Sub
                End If
            End If

            'Convert joining and leaving date to required format
            ls_JoiningDate = "'" & Format(dtpJoiningDate.Value.Date, "yyyy-MM-dd") & "'"
            If dtpLeavingDate.Checked = False Then
                ls_LeavingDate = "Null"
            Else
                ls_LeavingDate = "'" & Format(dtpLeavingDate.Value.Date, "yyyy-MM-dd") & "'"
            End If
            If txtName.Text = "" Then
                ls_Name = ""
            Else
                ls_Name = Trim(txtName.Text.Replace("'", "''"))
            End If
            If txtAddress.Text = "" Then
                ls_Address = ""
            Else
                ls_Address = Trim(txtAddress.Text.Replace("'", "''"))
            End If
            If txtTelNo.Text = "" Then
                ls_TelNo = ""
            Else
                ls_TelNo = Trim(txtTelNo.Text.Replace("'", "''"))
            End If
            If txtMobNo.Text = "" Then
                ls_MobNo = ""
            Else
                ls_MobNo = Trim(txtMobNo.Text.Replace("'", "''"))
            End If
            If txtEmail.Text = "" Then
                ls_Email = ""
            Else
                ls_Email = Trim(txtEmail.Text.Replace("'", "''"))
            End If
            If IsNothing(cboLeaveReason.SelectedValue) = True Then
                ls_LeaveReason = 0
            Else
                ls_LeaveReason = cboLeaveReason.SelectedValue
            End If
            If txtRemarks.Text = "" Then
                ls_remarks = ""
            Else
                ls_remarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If
            If Not txtLogin.Text = "" Then
                ls_LoginCheckString = "SELECT empid FROM Employee WHERE empLoginID ='" _
                              & Trim(txtLogin.Text.Replace("'", "''")) & "'and empid <>" & wl_EmpID
                If (wf_CheckLoginIdExist(ls_LoginCheckString) = True) Then
                    errProvider.SetError(txtLogin, "LoginID already exist.")
                    utcEmployee.Tabs(2).Selected = True
                    Exit Sub
                Else
                    errProvider.SetError(txtLogin, "")
                End If
            End If

            oTas.BeginTransaction()

            'Update data to Employee Table
            wl_Cnt_AteID = oTas.UpdateStatement(" UPDATE Employee SET " _
                                               & " empName = '" & ls_Name & "'," _
                                               & " empAddress = '" & ls_Address & "'," _
                                               & " empTelNo = '" & ls_TelNo & "'," _
                                               & " empMobileNo = '" & ls_MobNo & "'," _
                                               & " empEmail = '" & ls_Email & "'," _
                                               & "empReason_usrcID = '" & ls_LeaveReason & "'," _
                                               & " empJoinDate = " & ls_JoiningDate & "," _
                                               & " empLeaveDate = " & ls_LeavingDate & ", " _
                                               & " empRemarks = '" & ls_remarks & "'," _
                                               & " empLoginID = '" & txtLogin.Text.Replace("'", "''") & "'," _
                                               & " empPassword= '" & txtPassword.Text.Replace("'", "''") & "'," _
                                               & " profID     = " & cboProfile.SelectedValue & "," _
                                               & " empIsActive = '" & chkIsActive.CheckState & "'" _
                                               & " WHERE empID = " & wl_EmpID)

            'Loop through odt_Team till end of the table
            For Each wdr_Row In odt_Team.Rows
                'First check whether the record is for insert or delete
                'If Flag is True then it is for delete 
                If wdr_Row.Item("IsDeleted") = True Then
                    If wdr_Row.Item("AttID") > 0 Then
                        'Delete the record from AdhocTeam 
                        oTas.DeleteStatement("DELETE FROM AdhocTeam WHERE AttID = " & wdr_Row.Item("AttID"))
                    End If
                Else
                    If wdr_Row.Item("AttID") = 0 Then
                        'Insert the record into AdhocTeam 
                        wl_Cnt = oTas.InsertStatement(" INSERT INTO AdhocTeam(AttReportingTo_EmpID,TId) VALUES(" _
                                                         & wl_EmpID & "," & wdr_Row.Item("tID") & ")")
                    ElseIf wdr_Row.Item("AttID") > 0 Then
                        'Update the record into AdhocTeam 
                        oTas.UpdateStatement(" UPDATE AdhocTeam SET" _
                                                 & " attReportingTo_EmpID =" & wdr_Row.Item("attReportingTo_EmpID") & "," _
                                                 & "tID=" & wdr_Row.Item("tID") _
                                                 & " WHERE AttID = " & wdr_Row.Item("AttID") & " ")
                    End If
                End If
            Next
            'To save data form odt_AdocEmployee to AdhocEmployee 
            'Loop through odt_AdhocEmployee till end of the table

            For Each wdr_Row In odt_Employee.Rows
                'First check whether the record is for insert or delete
                'If Flag is True then it is for delete 
                If wdr_Row.Item("IsDeleted") = True Then
                    If wdr_Row.Item("AteID") > 0 Then
                        'Delete the record from  AdhocEmployee
                        oTas.DeleteStatement("DELETE FROM AdhocEmployee WHERE AteID = " & wdr_Row.Item("AteID"))
                    End If
                Else
                    If wdr_Row.Item("AteID") = 0 Then
                        'Insert the record into AdhocEmployee
                        wl_Cnt = oTas.InsertStatement(" INSERT INTO AdhocEmployee(AteReportingTo_EmpID,empId) VALUES(" _
                                                         & wl_EmpID & "," & wdr_Row.Item("empID") & ")")
                    ElseIf wdr_Row.Item("AteID") > 0 Then
                        'Update the record into AdhocEmployee 
                        oTas.UpdateStatement(" UPDATE AdhocEmployee SET" _
                                                 & " ateReportingTo_EmpID =" & wdr_Row.Item("ateReportingTo_EmpID") & "," _
                                                 & "empID=" & wdr_Row.Item("empID") _
                                                 & " WHERE AteID = " & wdr_Row.Item("AteID") & " ")
                    End If
                End If
            Next

            oTas.CommitTransaction()
            MsgBox("Record Saved !", MsgBoxStyle.Information, "EQMS")

            wp_Fill()
            'Call the Cls Procedure
            wp_Clear()
        Catch ex As Exception
            oTas.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            Exit Sub
        End Try
    End Sub

    'Method for fill grid
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim ls_sql As String

        Try
            ls_sql = " SELECT empID, empName, empAddress, empMobileNo, empEmail " _
                    & " FROM Employee ORDER BY empName"
            grdEmployee.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            'TFS 1073: hide In house Trainer and In house Auditor while creating an employee from user license
            If lg_Edition = eu_ProductEdition.eu_Pharma Then
                ls_sql = "SELECT profID,profName FROM Profile WHERE ProfID NOT IN(14,15)"
            Else
                ls_sql = "SELECT profID,profName FROM Profile"
            End If
            cboProfile.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboProfile.DisplayMember = "profName"
            cboProfile.ValueMember = "profID"

            If cboProfile.Items.Count > 0 Then
                cboProfile.SelectedIndex = 0
                cboProfile.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            Exit Sub
        End Try
    End Sub
End Class
