Module modLogin
    Public lg_Edition As Integer
    Public lg_LicenseType As Integer
End Module
