''' <summary>
''' Sys Admin > Upgrade Database: brings the database EQMS.ini names to a data version. The
''' current schema (src\DB\EQMS.sql) is version clg_DataVersion; what older schemas held is not
''' known, so a step changes no table and records its version in DataVersion, whose highest davID
''' the "Current Data Version" item shows. A Module, so that the unqualified wf_DataVersion of
''' frmMainEnterprise (edition 4, SQL Server) and frmMainPremium reaches this one; modDataVersion
''' is a Class and is always named.
''' </summary>
Module modSQLDataVersion

    ''' <summary>
    ''' Records version Dataversion (the menus ask for 2 to 6) unless its row is already there. The
    ''' statements take their values as parameters, so they run on SQL Server and on Access alike.
    ''' Throws on failure; the callers report it.
    ''' </summary>
    Public Function wf_DataVersion(ByVal Dataversion As Integer) As Boolean
        If CLng(modStart.wf_FillStatement("SELECT COUNT(davID) FROM DataVersion WHERE davID = ?", Dataversion).Rows(0)(0)) = 0 Then
            modStart.wf_ExecuteStatement("INSERT INTO DataVersion (davID, davDate, davDetail) VALUES (?, ?, ?)", _
                                         Dataversion, Date.Now, "Data version " & Dataversion)
        End If
        Return True
    End Function

End Module
