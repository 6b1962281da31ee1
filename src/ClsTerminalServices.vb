''' <summary>
''' Reports whether the current Windows session is a Terminal Services session, passing any error on
''' to the caller.
''' </summary>
Public Class ClsTerminalServices
    Public Shared Function IsTerminalServices() As Boolean
        Try
            Return System.Windows.Forms.SystemInformation.TerminalServerSession
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
