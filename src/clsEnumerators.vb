''' <summary>
''' Screen modes the main windows pass to the forms' Load* properties. Each is the ProfileRights
''' module id of the menu that opens the screen, the number the form itself tests.
''' </summary>
Public Class clsEnumerators
    Public Enum Utility
        OrgDirectory = 35
        OrgDirectoryMail = 36
        MyUtilitySMS = 43
        MyUtilityMail = 44
    End Enum

    Public Enum Re_AssignEnquiry
        OrgReassignEnq = 12
        TMReassignEnq = 48
    End Enum

    Public Enum ReOpen_Enquiry
        OrgReopenEnq = 13
        TMReopenEnq = 49
    End Enum

    Public Enum Enquiry_Mis
        TeamMIS = 51
        OrgMIS = 54
    End Enum

    Public Enum Enquiry_History
        OrgEnqHistory = 34
        MyEnqHistory = 41
        TeamEnqHistory = 52
    End Enum
End Class

''' <summary>
''' frmMyMIS.wl_ModID modes: the organisation MIS (54) and the team MIS (51).
''' </summary>
Public Class EnumApplication
    Public Enum MyMIS
        MyTeamPreventive = 51
        MyOrganizationPreventive = 54
    End Enum
End Class

''' <summary>
''' Enquiry.enqStatus_syscID: 0 is the open (pending) status, which has no sysChild row.
''' </summary>
Public Class eEnum
    Public Enum clsPSM_enqStatus_syscID
        Pending = 0
    End Enum
End Class

''' <summary>
''' Editions by the enquiry-history tabs they show, matched to the same tab rules in
''' frmMyNewEnquiry and frmFollowUp: Professional shows tabs by the link, FTP and DMS switches as
''' edition 4 does; the Service/Sales editions hide the link and FTP tabs as 2, 3 and 7 do; RsPro
''' is edition 1.
''' </summary>
Public Class Cls
    Public Class gEditionList
        Public Enum utcList
            RsPro = 1
            ServiceOrientedBasic = 2
            ServiceOrientedDeluxe = 3
            Professional = 4
            SalesDistributionBasic = 7
        End Enum
    End Class
End Class
