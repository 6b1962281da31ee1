' Shared, application-wide state and helpers: it checks and cleans user text for quotes, brackets
' and punctuation, turns text boxes and paths into values, picks the settings form and the main
' window from the edition number, and builds the licence object from the INI settings.
' gp_SetLicenseObject fills og_License and turns the licence's type name into the numeric
' lg_LicenseType code. wp_EditionINISettings and wp_SetMDIEdition both read lg_Edition, so they
' pick the right forms only once that value has been set. Being a Module, every field and property
' here is one copy shared by the whole process, including the DMS, FTP, backup, link and SMS
' settings.
Imports System.Data.OleDb
Imports SpinsoKey

Module BasCommon
    Public Const clg_DataVersion As Integer = 6
    Public Const sg_ApplicationTitle As String = "EQMS"
    ''' <summary>
    ''' Declared without a type, so it is a late-bound Object and can hold either frmSQLSettings or
    ''' frmAdmin, whichever wp_EditionINISettings creates.
    ''' </summary>
    Public ObjFrmAdmin
    Public ow_Main As System.Windows.Forms.Form         'Holds reference to the Form from which others will be instanced
    Public gs_MajorVer As String
    Public gs_MinorVer As String
    Public gs_BuildVer As String
    Public gc_BackColor As System.Drawing.Color
    Private ws_ProductName As String
    Private ws_Version As String
    Private ws_EditionName As String
    Private ws_LicenseTypeName As String
    ''' <summary>
    ''' Nothing until gp_SetLicenseObject creates it and loads its values.
    ''' </summary>
    Public og_License As SpinsoKey.License
    Public gs_SessionID As String
    ' Other names of the application caption and of the data version, as the screens use them.
    Public Const gc_ApplicationName As String = sg_ApplicationTitle
    Public Const Application_Name As String = sg_ApplicationTitle
    Public Const gc_ProjectName As String = sg_ApplicationTitle
    Public Const gs_PROGRAMNAME As String = sg_ApplicationTitle
    Public Const EQMSDataVersion As Integer = clg_DataVersion
    ' "Registered To" name and address of the licence request (frmLicence), and the demo flag
    ' that a successful registration clears.
    Public gs_CompanyName As String
    Public gs_CompanyAddress As String
    Public bg_IsDemo As Boolean
    ''' <summary>
    ''' One enum for two uses, as VB reads Enumuser and enumUser as one name: the monthly report
    ''' scopes (module ids 59, 60, 61) and the usrParent ids frmSendMail fills its lists from
    ''' (customer type 1, source 2, region 8, enquiry type 14).
    ''' </summary>
    Public Enum Enumuser
        CustomerType = 1
        Source = 2
        CustomerRegion = 8
        EnquiryType = 14
        MyReport = 59
        TeamReport = 60
        OrgReport = 61
    End Enum
    ''' <summary>
    ''' frmMyMIS modes: the my, team and organisation MIS modules.
    ''' </summary>
    Public Enum ModuleID
        MyMIS = 40
        TeamMIS = 51
        OrgMIS = 54
    End Enum
    ''' <summary>
    ''' Returns True on the first single quote, double quote, "[" or "]" found; otherwise the result
    ''' is never assigned, so the function returns the Boolean default False, which includes an
    ''' empty string.
    ''' </summary>
    Public Function HasSpecialChr(ByVal Value1 As String) As Boolean
        'This function checks for blank spaces, special chracters
        'and punctuations in the string
        If InStr(Value1, "'") > 0 Then
            HasSpecialChr = True
            Exit Function
        ElseIf InStr(Value1, Chr(34)) > 0 Then
            HasSpecialChr = True
            Exit Function
        ElseIf InStr(Value1, "[") > 0 Then
            HasSpecialChr = True
            Exit Function
        ElseIf InStr(Value1, "]") > 0 Then
            HasSpecialChr = True
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' Replaces every single quote with a space and leaves all other characters as they are, so
    ''' "O'Neil" becomes "O Neil".
    ''' </summary>
    Public Function ReplaceSpecialChr(ByVal Value1 As String) As String
        ' Declared as Object, so the Replace call below is bound at run time to String.Replace.
        Dim str As Object
        str = ""
        str = Value1
        str = str.Replace("'", " ")
        replacespecialchr = CStr(str)
    End Function
    ''' <summary>
    ''' The box as a number (0 when empty).
    ''' </summary>
    Public Function wf_Number(ByVal Box As TextBox) As Double
        ' Leading and trailing blanks are ignored, so a box holding only spaces also gives 0.
        If Trim(Box.Text) = "" Then Return 0
        ' CDbl follows the current culture and throws when the text is not a number; for example,
        ' " 12.5 " gives 12.5, while "abc" throws.
        Return CDbl(Trim(Box.Text))
    End Function
    ''' <summary>
    ''' The last part of a path or address (the whole text when it ends in a separator).
    ''' </summary>
    Public Function wf_LinkName(ByVal Link As String) As String
        ' Trailing separators are removed first, so "C:\docs\" is handled as "C:\docs" and gives
        ' "docs", not an empty name.
        Dim ls_Name As String = Link.TrimEnd("\"c, "/"c)
        ' Takes whichever separator kind comes last, so paths and web addresses both work; with no
        ' separator both searches return -1, and Substring(0) keeps the whole text.
        Dim li_Pos As Integer = Math.Max(ls_Name.LastIndexOf("\"c), ls_Name.LastIndexOf("/"c))
        ls_Name = ls_Name.Substring(li_Pos + 1)
        ' Only text made up entirely of separators, such as "\\" or "/", leaves an empty name; the
        ' original text is then returned unchanged.
        If ls_Name = "" Then ls_Name = Link
        ' Caps the result at 255 characters.
        Return Mid(ls_Name, 1, 255)
    End Function
    Public Sub wp_EditionINISettings()
        'Fixed Bug 00036436 .When SQL server edition entering into the software the admin form getting displayed

        If Not (wf_ReadINI_SQLDBName() = "<<Not Defined>>") Or lg_Edition = 4 Or lg_Edition = 7 Then
            ObjFrmAdmin = New frmSQLSettings
        Else
            ObjFrmAdmin = New frmAdmin
        End If
    End Sub
    Public Sub wp_SetMDIEdition()
        ' Editions 3 and 7 share frmMainProfessional, and 1 and 2 share frmMain; any other value
        ' leaves ow_Main as it was, which may still be Nothing.
        Select Case lg_Edition
            Case 1, 2
                ow_Main = frmMain
            Case 6
                ow_Main = MyEditionMain
            Case 3
                ow_Main = frmMainProfessional
            Case 4
                ow_Main = frmMainEnterprise
            Case 7
                ow_Main = frmMainProfessional
            Case Else

        End Select
    End Sub
    ''' <summary>
    ''' Returns True as soon as any listed punctuation character appears and otherwise returns
    ''' False, so an empty string passes. The same check runs again further down and cannot change
    ''' the result.
    ''' </summary>
    Public Function wf_CheckSpecialChar(ByVal Value1 As String, ByVal IsEmail As Boolean) As Boolean
        Dim ls_Chars As String
        Try
            ls_Chars = "'"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = Chr(34)
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "["
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "!"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "#"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "$"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "%"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "^"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "&"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "*"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "("
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = ")"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "+"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "]"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "{"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "}"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "'"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = ":"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "/"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "`"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "~"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "<"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = ">"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "|"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "\"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "?"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "-"
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If

            ls_Chars = "="
            If InStr(Value1, ls_Chars) > 0 Then
                wf_CheckSpecialChar = True
                Exit Function
            End If
            If IsEmail = False Then
                ls_Chars = "@"
                If InStr(Value1, ls_Chars) > 0 Then
                    wf_CheckSpecialChar = True
                    Exit Function
                End If

                ls_Chars = "."
                If InStr(Value1, ls_Chars) > 0 Then
                    wf_CheckSpecialChar = True
                    Exit Function
                End If

                ls_Chars = "_"
                If InStr(Value1, ls_Chars) > 0 Then
                    wf_CheckSpecialChar = True
                    Exit Function
                End If
            End If
        Catch ex As Exception
            ' After the message the function returns False, because the result was never assigned.
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, sg_ApplicationTitle)
        End Try
    End Function

    ''' <summary>
    ''' Must run before anything reads og_License or lg_LicenseType, as both are set only here.
    ''' </summary>
    Public Sub gp_SetLicenseObject()
        'Creates the license class for bootstrap
        Dim lServer As String = ""
        Dim lUserID As String = ""
        Dim lPassword As String = ""
        Dim ldbName As String = ""
        Dim lsUniqueKey As String = ""
        Dim led As License.edbtype
        Dim s As String
        ' An SQL database named in the INI selects the SQL Server connection, with its server and
        ' credentials. Otherwise the Access file EQMS.mdb is used, in the db folder under the INI
        ' data path.
        If Not (wf_ReadINI_SQLDBName() = "<<Not Defined>>") Then
            lServer = wf_ReadINI_SQLServer()
            lUserID = wf_ReadINI_SQLUserID()
            lPassword = wf_ReadINI_SQLPassword()
            ldbName = wf_ReadINI_SQLDBName()
            led = License.edbtype.eSQLServer
        Else
            lServer = ""
            lUserID = ""
            lPassword = ""
            ldbName = wf_ReadINI_DBPath() & "\db\" & "EQMS.mdb"
            led = License.edbtype.eAccess
        End If
        ' LicenseType is read only after LoadValues has run on this new instance, and the instance
        ' replaces any earlier og_License.
        og_License = New License(lServer, ldbName, lUserID, lPassword, led, "YOUR_LICENSE_KEY")
        og_License.LoadValues()

        s = og_License.LicenseType()
        ' An empty type name gives code 0. With an SQL database configured and an edition other
        ' than 4, it gives 3, the same code as "Online".
        If s = "" Then
            lg_LicenseType = 0
            If (Not (wf_ReadINI_SQLDBName() = "<<Not Defined>>")) And lg_Edition <> 4 Then
                'Fixed Bug The first Evaluation edition removes the Uninstall control panel 
                lg_LicenseType = 3
            End If
        ElseIf s = "Trial" Then
            ' The name-to-code map is: Trial 1, Subscribe 2, Online 3, Buy 4, Dealer Copy 5.
            lg_LicenseType = 1
        ElseIf s = "Subscribe" Then
            lg_LicenseType = 2
        ElseIf s = "Online" Then
            lg_LicenseType = 3
        ElseIf s = "Buy" Then
            lg_LicenseType = 4
        ElseIf s = "Dealer Copy" Then
            lg_LicenseType = 5
        Else
            ' For an unknown name, only this message is shown, and lg_LicenseType keeps its
            ' previous value.
            MsgBox("Unhandled License Type", MsgBoxStyle.Critical, "EQMS : gp_SetLicenseObject")
        End If

    End Sub


    ''' <summary>
    ''' Plain storage with no checks; the value is whatever a caller last set, and Nothing before
    ''' that.
    ''' </summary>
    Public Property Product_Name() As String
        'File Properties, set publisher data here, Application publishing property, set here
        Get
            Return (ws_ProductName)
        End Get
        Set(ByVal Value As String)
            ws_ProductName = Value
        End Set
    End Property
    Public Property Product_Version() As String
        'to get the app version from the Distirbution Setter
        Get
            Return (ws_Version)
        End Get
        Set(ByVal Value As String)
            ws_Version = Value
        End Set
    End Property
    Public Property Product_Edition() As String
        'to check weather the app is in standard or professional edition
        Get
            Return (ws_EditionName)
        End Get
        Set(ByVal Value As String)
            ws_EditionName = Value
        End Set
    End Property
    Public Property Product_LicenseType() As String
        'to check the license type of the application
        Get
            Return (ws_LicenseTypeName)
        End Get
        Set(ByVal Value As String)
            ws_LicenseTypeName = Value
        End Set
    End Property

    ''' <summary>
    ''' Despite its name, this compares the number of Enquiry rows with the limit in log_DataLock.
    ''' With a limit of 50, the 50th row already makes it True, because the test uses &gt;=.
    ''' </summary>
    Public Function wf_IsFreeTrialExpired() As Boolean
        'Purpose to determine the Limit of Enquiry record is exceeded
        Dim ls_Sql As String
        Dim ll_CurrentCount As Long

        Try
            ls_Sql = "SELECT COUNT(enqID) FROM Enquiry"
            ' CLng turns the single COUNT value into a Long before the comparison.
            ll_CurrentCount = CLng(clsDataStore.Access.GetSingleValue(ls_Sql))
            If ll_CurrentCount >= log_DataLock Then
                wf_IsFreeTrialExpired = True
            Else
                wf_IsFreeTrialExpired = False
            End If
        Catch ex As Exception
            ' On a query error the message is shown and the function returns False, so a failed
            ' count does not report the limit as reached.
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, sg_ApplicationTitle)
        End Try
    End Function

    ' -- to add dms enable
    Private gb_DMSEnable As Boolean
    ''' <summary>
    ''' This flag and DMSPath are stored here as module-wide values, and every form reads and writes
    ''' the same copy.
    ''' </summary>
    Property DMSEnable() As Boolean
        Get
            Return (gb_DMSEnable)
        End Get
        Set(ByVal Value As Boolean)
            gb_DMSEnable = Value
        End Set
    End Property
    Private gs_DMSPath As String
    Property DMSPath() As String
        Get
            Return (gs_DMSPath)
        End Get
        Set(ByVal Value As String)
            gs_DMSPath = Value
        End Set
    End Property

    ' -- to add FTP enable
    Private gb_FTPEnable As Boolean
    ''' <summary>
    ''' FTPEnable, FTPURL, FTPUserID and FTPPassword are separate values with no link between them;
    ''' setting one does not check or clear the others.
    ''' </summary>
    Property FTPEnable() As Boolean
        Get
            Return (gb_FTPEnable)
        End Get
        Set(ByVal Value As Boolean)
            gb_FTPEnable = Value
        End Set
    End Property
    Private gs_FTPURL As String
    Property FTPURL() As String
        Get
            Return (gs_FTPURL)
        End Get
        Set(ByVal Value As String)
            gs_FTPURL = Value
        End Set
    End Property
    Private gs_FTPUserID As String
    Property FTPUserID() As String
        Get
            Return (gs_FTPUserID)
        End Get
        Set(ByVal Value As String)
            gs_FTPUserID = Value
        End Set
    End Property
    Private gs_FTPPassword As String
    Property FTPPassword() As String
        Get
            Return (gs_FTPPassword)
        End Get
        Set(ByVal Value As String)
            gs_FTPPassword = Value
        End Set
    End Property

    ' -- to add backup
    Private gb_BackupEnable As Boolean
    ''' <summary>
    ''' The backup flag and BackupPath here are separate from clsBakup.Backup_Path, which keeps its
    ''' own value per instance.
    ''' </summary>
    Property BackupEnable() As Boolean
        Get
            Return (gb_BackupEnable)
        End Get
        Set(ByVal Value As Boolean)
            gb_BackupEnable = Value
        End Set
    End Property
    Private gs_BackupPath As String
    Property BackupPath() As String
        Get
            Return (gs_BackupPath)
        End Get
        Set(ByVal Value As String)
            gs_BackupPath = Value
        End Set
    End Property

    ' Links
    Private gb_LinkEnable As Boolean
    ''' <summary>
    ''' A flag only; no code in this module reads it.
    ''' </summary>
    Property LinkEnable() As Boolean
        Get
            Return (gb_LinkEnable)
        End Get
        Set(ByVal Value As Boolean)
            gb_LinkEnable = Value
        End Set
    End Property

    ' SMS to add
    Private gb_SMSEnable As Boolean
    ''' <summary>
    ''' SMSEnable, SMSURL, SMSUserName, SMSPassword and SMSSenderName are stored as given, with no
    ''' trimming and no validation.
    ''' </summary>
    Property SMSEnable() As Boolean

        Get
            Return (gb_SMSEnable)
        End Get
        Set(ByVal Value As Boolean)
            gb_SMSEnable = Value
        End Set
    End Property
    Private ws_SMSURL As String
    Property SMSURL() As String
        Get
            Return (ws_SMSURL)
        End Get
        Set(ByVal Value As String)
            ws_SMSURL = Value
        End Set
    End Property
    Private ws_SMSUserName As String
    Property SMSUserName() As String
        Get
            Return (ws_SMSUserName)
        End Get
        Set(ByVal Value As String)
            ws_SMSUserName = Value
        End Set
    End Property
    Private ws_SMSPassword As String
    Property SMSPassword() As String
        Get
            Return (ws_SMSPassword)
        End Get
        Set(ByVal Value As String)
            ws_SMSPassword = Value
        End Set
    End Property
    Private ws_SMSSenderName As String
    Property SMSSenderName() As String
        Get
            Return (ws_SMSSenderName)
        End Get
        Set(ByVal Value As String)
            ws_SMSSenderName = Value
        End Set
    End Property

End Module
