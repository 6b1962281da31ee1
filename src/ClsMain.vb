''' <summary>
''' Enums of frmMain (editions 1 and 2). Their values follow the same tests in MyEditionMain and
''' frmMainEnterprise.
''' </summary>
Public Class ClsMain
    ''' <summary>
    ''' Basic 1 and Standard 2 as in frmLicence. Trial is edition 4, which frmMain's own migration
    ''' test sends to SQL Server, as MyEditionMain does with modConstant.eEdition.SS.
    ''' </summary>
    Public Enum enumEdition
        Basic = 1
        Standard = 2
        Trial = 4
    End Enum

    ''' <summary>
    ''' ProfileRights.modID of the backup module (21).
    ''' </summary>
    Public Enum enumModule
        Backup = 21
    End Enum

    ''' <summary>
    ''' lg_LicenseType values, matched to MyEditionMain's wp_Exit: 0 and 1 open a product page
    ''' (Read_Only, Evaluation_Full), 4 opens one once the licence has expired
    ''' (Evaluation_Expired), 3 skips the backup prompt (Demo).
    ''' </summary>
    Public Enum enumLicenseType
        Read_Only = 0
        Evaluation_Full = 1
        Demo = 3
        Evaluation_Expired = 4
    End Enum
End Class
