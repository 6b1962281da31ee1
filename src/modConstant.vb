''' <summary>
''' A Class, not a Module, so that its eEdition stays apart from modLogin.eEdition where files
''' import modLogin and write eEdition unqualified.
''' </summary>
Public Class modConstant
    ''' <summary>
    ''' MyEdition is edition 6 (frmLicence). SS is the SQL Server edition 4: MyEditionMain tests it
    ''' where frmMain tests lg_Edition = 4, to skip the backup prompt and pick modSQLDataVersion.
    ''' </summary>
    Public Enum eEdition
        SS = 4
        MyEdition = 6
    End Enum

    ''' <summary>
    ''' ProfileRights.modID of the backup feature (menu tsmBackUP, module 21).
    ''' </summary>
    Public Enum FeatureKey
        BackUp = 21
    End Enum
End Class
