''' <summary>
''' The start after sign-in: the employee check, the version and the settings the screens read
''' from BasCommon, the session id kept in Employee.usrSessionID and the route to the edition's
''' main window. Its SQL takes its values as parameters (? in the text, in order).
''' </summary>
Module modStart

    ''' <summary>
    ''' Looks up an active employee by login ID and compares the password exactly (it is stored as
    ''' typed, see frmChangePassword). On a match gl_EmpID, gl_ProfileID and gl_EmployeeName are
    ''' set and True is returned; otherwise nothing changes.
    ''' </summary>
    Public Function wf_SignIn(ByVal LoginID As String, ByVal Password As String) As Boolean
        Dim ldt_Employee As DataTable

        ldt_Employee = wf_FillStatement("SELECT empID, empName, profID, empPassword FROM Employee" & _
                                        " WHERE empLoginID = ? AND empIsActive = ?", LoginID, ClsValueParser.BooleanValue(True))
        For Each ldr_Employee As DataRow In ldt_Employee.Rows
            If wf_Text(ldr_Employee, "empPassword") = Password Then
                gl_EmpID = CLng(ldr_Employee("empID"))
                gl_ProfileID = IIf(IsDBNull(ldr_Employee("profID")), 0, ldr_Employee("profID"))
                gl_EmployeeName = wf_Text(ldr_Employee, "empName")
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' The version parts come from this assembly (not the entry one, which differs under a test
    ''' runner); the edition names are frmLicence's.
    ''' </summary>
    Public Sub wp_SetProductGlobals()
        Dim lo_Version As Version = GetType(modStart).Assembly.GetName().Version

        gs_MajorVer = CStr(lo_Version.Major)
        gs_MinorVer = CStr(lo_Version.Minor)
        gs_BuildVer = CStr(lo_Version.Build)
        Product_Name = sg_ApplicationTitle
        Product_Version = gs_MajorVer & " R " & gs_MinorVer & "." & gs_BuildVer
        Select Case lg_Edition
            Case 1 : Product_Edition = "Basic"
            Case 2 : Product_Edition = "Standard"
            Case 3 : Product_Edition = "Professional"
            Case 4 : Product_Edition = "Enterprise"
            Case 6 : Product_Edition = "My"
            Case 7 : Product_Edition = "Premium"
        End Select
        Product_LicenseType = og_License.LicenseType()
    End Sub

    ''' <summary>
    ''' Loads the BasCommon settings from the SystemSettingsChild rows the screens write: sspID 1
    ''' the DMS, FTP and link switches (frmSettings), 2 the DMS folder (frmDMSControlPanel), 3 the
    ''' FTP site (frmFTPControlPanel), 5 the backup switch and folder (frmControlPanel,
    ''' frmBackupControlPanel), 6 the SMS gateway (frmControlPanel, frmSMSControlPanel). A missing
    ''' row or NULL gives False or "". Passwords are stored encrypted and held decrypted.
    ''' </summary>
    Public Sub wp_LoadSettings()
        Dim ldr_Row As DataRow

        ldr_Row = wf_SettingsRow(eSystemSettingsParent.DMS)
        DMSEnable = wf_Flag(ldr_Row, "sscYesNo1")
        FTPEnable = wf_Flag(ldr_Row, "sscYesNo2")
        LinkEnable = wf_Flag(ldr_Row, "sscYesNo3")

        ldr_Row = wf_SettingsRow(enumSystemSettingParent.DMSPath)
        DMSPath = wf_Text(ldr_Row, "sscText1")

        ldr_Row = wf_SettingsRow(eSystemSettingsParent.AttachmentS)
        FTPURL = wf_Text(ldr_Row, "sscText1")
        FTPUserID = wf_Text(ldr_Row, "sscText2")
        FTPPassword = ClsEncryptDecrypt.Decrypt(wf_Text(ldr_Row, "sscText3"))

        ldr_Row = wf_SettingsRow(eSystemSettingsParent.Backup)
        BackupEnable = wf_Flag(ldr_Row, "sscYesNo1")
        BackupPath = wf_Text(ldr_Row, "sscText1")

        ldr_Row = wf_SettingsRow(eSystemSettingsParent.SMS)
        SMSEnable = wf_Flag(ldr_Row, "sscYesNo1")
        SMSURL = wf_Text(ldr_Row, "sscText1")
        SMSUserName = wf_Text(ldr_Row, "sscText2")
        SMSPassword = ClsEncryptDecrypt.Decrypt(wf_Text(ldr_Row, "sscText3"))
        SMSSenderName = wf_Text(ldr_Row, "sscText4")
    End Sub

    ''' <summary>
    ''' The step after sign-in. frmAMCExpired is shown while the licence (or the AMC) has 30 days
    ''' or fewer left, expired included; its own Load decides the text and whether I Agree is
    ''' enabled. With more days left the route I Agree takes follows at once.
    ''' </summary>
    Public Sub wp_ShowStart()
        If og_License.GetExpiryDays <= 30 Then
            frmAMCExpired.Show()
        Else
            wp_ShowMain()
        End If
    End Sub

    ''' <summary>
    ''' frmAMCExpired's I Agree route: the first-run wizard while UsrChild holds no follow-up type
    ''' (usrpID EN_RIGHTS.WIZARD), otherwise the edition's main window.
    ''' </summary>
    Public Sub wp_ShowMain()
        If CLng(wf_FillStatement("SELECT COUNT(usrpID) FROM UsrChild WHERE usrpID = ?", EN_RIGHTS.WIZARD).Rows(0)(0)) = 0 Then
            frmWizard.ShowDialog()
        Else
            ow_Main.Show()
        End If
    End Sub

#Region "Session"
    ''' <summary>
    ''' Stores gs_SessionID as the signed-in employee's session. The main windows' tmrlogout
    ''' compares it with Employee.usrSessionID and ends this instance when they differ.
    ''' </summary>
    Public Sub wp_updatesessionID()
        wf_ExecuteStatement("UPDATE Employee SET usrSessionID = ? WHERE empID = ?", gs_SessionID, gl_EmpID)
    End Sub

    ''' <summary>
    ''' Clears the session on exit, only while it is still this instance's (a later sign-in
    ''' elsewhere keeps its own), and forgets gs_SessionID.
    ''' </summary>
    Public Sub wp_DeletesessionID()
        wf_ExecuteStatement("UPDATE Employee SET usrSessionID = ? WHERE empID = ? AND usrSessionID = ?", "", gl_EmpID, gs_SessionID)
        gs_SessionID = ""
    End Sub
#End Region

#Region "Parameterised statements"
    ''' <summary>
    ''' Runs a SELECT with its ? placeholders bound to Values, in order, and returns the rows.
    ''' </summary>
    Public Function wf_FillStatement(ByVal Sql As String, ByVal ParamArray Values() As Object) As DataTable
        Return clsDataStore.Access.FillStatement(Sql, Values)
    End Function

    ''' <summary>
    ''' Runs an INSERT, UPDATE or DELETE with its ? placeholders bound to Values and returns the
    ''' number of rows it touched.
    ''' </summary>
    Public Function wf_ExecuteStatement(ByVal Sql As String, ByVal ParamArray Values() As Object) As Integer
        Return CInt(clsDataStore.Access.UpdateStatement(Sql, Values))
    End Function
#End Region

    Private Function wf_SettingsRow(ByVal sspID As Integer) As DataRow
        Dim ldt_Settings As DataTable

        ldt_Settings = wf_FillStatement("SELECT sscYesNo1, sscYesNo2, sscYesNo3, sscText1, sscText2, sscText3, sscText4" & _
                                        " FROM SystemSettingsChild WHERE sspID = ?", sspID)
        If ldt_Settings.Rows.Count = 0 Then Return Nothing
        Return ldt_Settings.Rows(0)
    End Function

    Friend Function wf_Flag(ByVal Row As DataRow, ByVal ColumnName As String) As Boolean
        If Row Is Nothing OrElse IsDBNull(Row(ColumnName)) Then Return False
        Return CBool(Row(ColumnName))
    End Function

    Private Function wf_Text(ByVal Row As DataRow, ByVal ColumnName As String) As String
        If Row Is Nothing OrElse IsDBNull(Row(ColumnName)) Then Return ""
        Return CStr(Row(ColumnName))
    End Function

End Module
