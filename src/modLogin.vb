''' <summary>
''' Login-wide state: the edition and licence type of this run, the trial record limit, the
''' ProfileRights module ids and the rights and date-range helpers the screens share.
''' </summary>
Module modLogin
    ''' <summary>
    ''' 1 Basic, 2 Standard, 3 Professional, 4 Enterprise, 6 My, 7 Premium (frmLicence). 4 and 7
    ''' run on SQL Server, the others on Access. 0 until the start code sets it.
    ''' </summary>
    Public lg_Edition As Integer
    ''' <summary>
    ''' Set by BasCommon.gp_SetLicenseObject: 0 none, 1 Trial, 2 Subscribe, 3 Online, 4 Buy,
    ''' 5 Dealer Copy.
    ''' </summary>
    Public lg_LicenseType As Integer
    ''' <summary>
    ''' Trial record limit. The trial messages read "the maximum limit of 10 trial entries", and
    ''' the trial counter shows "/10".
    ''' </summary>
    Public Const log_DataLock As Long = 10

#Region "Module ids (ProfileRights.modID)"
    ' The ids come from the Select Case on module ids in frmMainEnterprise.ViewRightsAndMyMenus.vb, matched to
    ' frmMain.ViewRightsAndOrganisationMenus.vb through the menu item each case enables.
    Public Const Enquiry_Parameter As Long = 1
    Public Const Enquiry_Employee As Long = 2
    Public Const Enquiry_Team As Long = 3
    Public Const Enquiry_Product As Long = 4
    Public Const Enquiry_Customer As Long = 5
    Public Const Enquiry_Tax As Long = 6
    Public Const Enquiry_NewEnquiry As Long = 7
    Public Const Enquiry_SelfEnquiry As Long = 8
    Public Const Enquiry_AssignEnquiry As Long = 9
    Public Const Enquiry_FollowUp As Long = 10
    Public Const Enquiry_Status As Long = 11
    Public Const Enquiry_ReAssignEnquiry As Long = 12
    Public Const Enquiry_ReOpenEnquiry As Long = 13
    Public Const Enquiry_Campaign As Long = 14
    Public Const Enquiry_Quotation As Long = 15
    Public Const SalesCycle_ColdCalling As Long = 16
    Public Const Enquiry_MyTeamEnquiry As Long = 17
    Public Const Enquiry_Upload_Product As Long = 18
    Public Const Enquiry_Upload_Customer As Long = 19
    Public Const Enquiry_Upload_Enquiry As Long = 20
    Public Const Enquiry_BackUp As Long = 21
    Public Const Enquiry_Restore As Long = 22
    Public Const Enquiry_Profile As Long = 24
    Public Const Enquiry_Report As Long = 25
    Public Const Enquiry_My_Reports As Long = 26
    Public Const Enquiry_My_MyReports As Long = 27
    Public Const Enquiry_My_AdhocTeamReports As Long = 28
    Public Const Enquiry_My_ChangePwd As Long = 29
    Public Const Enquiry_My_RegisteredUser As Long = 30
    Public Const Enquiry_AttachBackup As Long = 31
    Public Const Enquiry_AttachRestore As Long = 32
    Public Const Enquiry_Upload_Parameter As Long = 33
    Public Const Enquiry_EnquiryHistory As Long = 34
    Public Const Enquiry_SMS As Long = 35
    Public Const Enquiry_Email As Long = 36
    Public Const Enquiry_My_Followup As Long = 38
    Public Const Enquiry_My_Closure As Long = 39
    Public Const Enquiry_My_MIS As Long = 40
    Public Const Enquiry_My_EnquiryHistory As Long = 41
    Public Const Enquiry_My_Dashboard As Long = 42
    Public Const Enquiry_My_UtilitySMS As Long = 43
    Public Const Enquiry_My_UtilityEmail As Long = 44
    Public Const Enquiry_My_Profile As Long = 45
    Public Const Enquiry_TM_Closure As Long = 46
    Public Const Enquiry_TM_AssignEnquiry As Long = 47
    Public Const Enquiry_TM_ReAssignEnquiry As Long = 48
    Public Const Enquiry_TM_ReOpenEnquiry As Long = 49
    Public Const Enquiry_TM_TeamReport As Long = 50
    Public Const Enquiry_TM_TeamMIS As Long = 51
    Public Const Enquiry_TM_EnquiryHistory As Long = 52
    Public Const Enquiry_Adhoc_EnquiryHistory As Long = 53
    Public Const Enquiry_MIS As Long = 54
    Public Const Enquiry_ControlPanel As Long = 55
    ' 56 is matched in frmMainEnterprise.ViewRightsAndMyMenus.vb between the control panel (55) and the upgrade (57),
    ' the place Create Database takes in frmMain.ViewRightsAndOrganisationMenus.vb.
    Public Const Enquiry_CreateDatabase As Long = 56
    Public Const Enquiry_UpgradeDatabase As Long = 57
    Public Const Enquiry_My_UploadEnquiry As Long = 58
    Public Const Enquiry_My_MonthlyReport As Long = 59
    Public Const Enquiry_TM_MonthlyReport As Long = 60
    Public Const Enquiry_Org_MonthlyReport As Long = 61
    Public Const Enquiry_TMRep_Dashboard As Long = 62
    Public Const Enquiry_ForceLogout As Long = 63
#End Region

#Region "Enums"
    ''' <summary>
    ''' usrParent.usrpID of the lookup categories in usrChild. Customer type 1 (cboCustType),
    ''' source 2, priority 3, follow-up type 4 and region 8 (frmWizard), enquiry type 14
    ''' (frmChangeEnquiryType); 5, 6 and 7 are the booked, lost and cancel reasons. The code
    ''' gives no number for the attachment types: they take 9, the first id the parameter screen
    ''' neither names nor hides in the editions that have attachments (2, 3, 4, 7), as it must
    ''' offer the category there (frmFollowupAttacment preselects it in cboParaType).
    ''' </summary>
    Public Enum eUsrParent
        CustomerType = 1
        Source = 2
        Priority = 3
        FollowupType = 4
        Region = 8
        EnquiryType = 14
        AttachmentType = 9
    End Enum

    ''' <summary>
    ''' Edition ids by the main form each one picks for its reminder timer (frmFollowupDetails):
    ''' EMS MyEditionMain (6), Small and Medium frmMain (1, 2), Enterprise frmMainEnterprise (4),
    ''' Professional and CallCenter frmMainProfessional (3, 7).
    ''' </summary>
    Public Enum eEdition
        Small = 1
        Medium = 2
        Professional = 3
        Enterprise = 4
        EMS = 6
        CallCenter = 7
    End Enum

    ''' <summary>
    ''' SystemSettingsChild.sspID. DMS 1 holds the DMS, FTP and link switches (frmSettings reads
    ''' row 1), AttachmentS is the FTP row 3, Backup is row 5 whose sscText1 is the backup folder
    ''' (frmBackupControlPanel), SMS is row 6. No literal names the local DMS row; Attachment takes
    ''' the free id 2.
    ''' </summary>
    Public Enum eSystemSettingsParent
        DMS = 1
        Attachment = 2
        AttachmentS = 3
        Backup = 5
        BackupPath = 5
        PathSetting = 5
        SMS = 6
    End Enum

    ''' <summary>
    ''' ProfileRights.modID: the organisation follow-up (10) and the backup (21).
    ''' </summary>
    Public Enum eModules
        Followup = 10
        Export_Backup = 21
    End Enum
#End Region

#Region "Rights"
    ''' <summary>
    ''' Reads the current profile's ProfileRights row for modID into the ByRef flags. A missing row
    ''' or a NULL column gives False. With gl_EmpID -1 (the system login, which the main windows
    ''' let past every rights check) all flags are True. Returns True when a row was found.
    ''' Errors from the data layer are not caught here; the callers show them.
    ''' </summary>
    Public Function wf_CheckModuleRights(ByVal modID As Long, ByRef CanAdd As Boolean, ByRef CanEdit As Boolean, ByRef CanDelete As Boolean) As Boolean
        Dim lb_CanPrint As Boolean

        Return wf_CheckModuleRights(modID, CanAdd, CanEdit, lb_CanPrint, CanDelete)
    End Function

    ''' <summary>
    ''' Same as above with the print right (frmQuotationHeader).
    ''' </summary>
    Public Function wf_CheckModuleRights(ByVal modID As Long, ByRef CanAdd As Boolean, ByRef CanEdit As Boolean, ByRef CanPrint As Boolean, ByRef CanDelete As Boolean) As Boolean
        Dim ldr_Rights As DataRow

        If ObjectForm.gl_EmpID = -1 Then
            CanAdd = True
            CanEdit = True
            CanPrint = True
            CanDelete = True
            Return True
        End If
        ldr_Rights = wf_GetRightsRow(modID)
        CanAdd = wf_Flag(ldr_Rights, "prCanAdd")
        CanEdit = wf_Flag(ldr_Rights, "prCanEdit")
        CanPrint = wf_Flag(ldr_Rights, "prCanPrint")
        CanDelete = wf_Flag(ldr_Rights, "prCanDelete")
        Return ldr_Rights IsNot Nothing
    End Function

    ''' <summary>
    ''' The export right alone (frmMonthlyReport, frmMyTeamReports).
    ''' </summary>
    Public Function wf_CheckModuleRights(ByVal modID As Long, ByRef CanExport As Boolean) As Boolean
        Dim ldr_Rights As DataRow

        If ObjectForm.gl_EmpID = -1 Then
            CanExport = True
            Return True
        End If
        ldr_Rights = wf_GetRightsRow(modID)
        CanExport = wf_Flag(ldr_Rights, "prCanExport")
        Return ldr_Rights IsNot Nothing
    End Function

    Private Function wf_GetRightsRow(ByVal modID As Long) As DataRow
        Dim ldt_Rights As DataTable

        ldt_Rights = modStart.wf_FillStatement("SELECT prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanExport FROM ProfileRights" & _
                                               " WHERE modID = ? AND profID = ?", modID, ObjectForm.gl_ProfileID)
        If ldt_Rights.Rows.Count = 0 Then Return Nothing
        Return ldt_Rights.Rows(0)
    End Function
#End Region

#Region "Date ranges"
    ' The presets fill both dates through ByRef arguments, from today's date (Date.Today). A
    ' current period runs from its first day to today; a past period runs over its whole length.
    ' Weeks start on Monday, as in the dashboards' own "This Week". Both dates carry no time.

    ''' <summary>
    ''' Monday of this week to today. On a Monday both dates are today.
    ''' </summary>
    Public Sub wp_GetCurrentWeekDate(ByRef FromDate As Date, ByRef ToDate As Date)
        ToDate = Date.Today
        FromDate = wf_WeekStart(ToDate)
    End Sub

    ''' <summary>
    ''' Monday to Sunday of the week before this one.
    ''' </summary>
    Public Sub wp_GetLastWeekDate(ByRef FromDate As Date, ByRef ToDate As Date)
        Dim ld_ThisMonday As Date = wf_WeekStart(Date.Today)
        FromDate = ld_ThisMonday.AddDays(-7)
        ToDate = ld_ThisMonday.AddDays(-1)
    End Sub

    ''' <summary>
    ''' The 1st of this month to today.
    ''' </summary>
    Public Sub wp_GetThisMonthDate(ByRef FromDate As Date, ByRef ToDate As Date)
        ToDate = Date.Today
        FromDate = DateSerial(ToDate.Year, ToDate.Month, 1)
    End Sub

    ''' <summary>
    ''' The whole of last month. For example, any day in January 2024 gives 1 to 31 December 2023.
    ''' </summary>
    Public Sub wp_GetLastMonthDate(ByRef FromDate As Date, ByRef ToDate As Date)
        Dim ld_FirstOfThisMonth As Date = DateSerial(Date.Today.Year, Date.Today.Month, 1)
        FromDate = ld_FirstOfThisMonth.AddMonths(-1)
        ToDate = ld_FirstOfThisMonth.AddDays(-1)
    End Sub

    ''' <summary>
    ''' The first day of this calendar quarter (1 January, 1 April, 1 July or 1 October) to today.
    ''' </summary>
    Public Sub wp_GetQuaterlyDate(ByRef FromDate As Date, ByRef ToDate As Date)
        ToDate = Date.Today
        FromDate = DateSerial(ToDate.Year, ((ToDate.Month - 1) \ 3) * 3 + 1, 1)
    End Sub

    ''' <summary>
    ''' The first day of this half year (1 January or 1 July) to today.
    ''' </summary>
    Public Sub wp_GetHalfYearlyDate(ByRef FromDate As Date, ByRef ToDate As Date)
        ToDate = Date.Today
        FromDate = DateSerial(ToDate.Year, ((ToDate.Month - 1) \ 6) * 6 + 1, 1)
    End Sub

    ''' <summary>
    ''' 1 January of this year to today.
    ''' </summary>
    Public Sub wp_GetThisYearDate(ByRef FromDate As Date, ByRef ToDate As Date)
        ToDate = Date.Today
        FromDate = DateSerial(ToDate.Year, 1, 1)
    End Sub

    ''' <summary>
    ''' 1 January to 31 December of last year.
    ''' </summary>
    Public Sub wp_GetLastYearDate(ByRef FromDate As Date, ByRef ToDate As Date)
        FromDate = DateSerial(Date.Today.Year - 1, 1, 1)
        ToDate = DateSerial(Date.Today.Year - 1, 12, 31)
    End Sub

    Private Function wf_WeekStart(ByVal Day As Date) As Date
        ' DayOfWeek counts Sunday as 0, so Sunday steps back six days and Monday none.
        Return Day.AddDays(-((CInt(Day.DayOfWeek) + 6) Mod 7))
    End Function
#End Region
End Module
