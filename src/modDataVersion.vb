''' <summary>
''' The Access editions' data-version steps (frmMain, frmMainProfessional, MyEditionMain choose it
''' by name). A Class, not a Module, so that the unqualified wf_DataVersion calls resolve to
''' modSQLDataVersion alone. The steps are the same on both engines (see modSQLDataVersion).
''' </summary>
NotInheritable Class modDataVersion

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Records data version Dataversion; throws on failure.
    ''' </summary>
    Public Shared Function wf_DataVersion(ByVal Dataversion As Integer) As Boolean
        Return modSQLDataVersion.wf_DataVersion(Dataversion)
    End Function

End Class
