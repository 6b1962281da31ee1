''' <summary>
''' The licence-registration right (frmAMCExpired's Contact us, before frmRegister opens).
''' </summary>
Module modRegister

    ''' <summary>
    ''' True when the signed-in user may register the licence: the system login (gl_EmpID -1,
    ''' let past every rights check) or a profile with the view right on module 30 (Registered To),
    ''' the right that enables the Registered To menu item in the main windows.
    ''' </summary>
    Public Function wf_GetRightsRegistration() As Boolean
        Dim ldt_Rights As DataTable

        If ObjectForm.gl_EmpID = -1 Then Return True
        ldt_Rights = modStart.wf_FillStatement("SELECT prCanView FROM ProfileRights WHERE modID = ? AND profID = ?", _
                                               CLng(EnumModules.RegisterTo), ObjectForm.gl_ProfileID)
        If ldt_Rights.Rows.Count = 0 OrElse IsDBNull(ldt_Rights.Rows(0)(0)) Then Return False
        Return CBool(ldt_Rights.Rows(0)(0))
    End Function

End Module
