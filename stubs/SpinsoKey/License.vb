' Stands in for SpinsoKey.License from the SpinsoKey licence library, which cannot be had.
' Only the members EQMS calls are here (BasCommon.gp_SetLicenseObject and the og_License readers).
' This stand-in always refuses: there is no licence type, the licence has expired (yesterday),
' the days left are negative and no users are licensed. No key, setting or flag changes that.
Option Strict On

Namespace SpinsoKey

    Public Class License

        ''' <summary>Which kind of database holds the licence data (BasCommon passes one of these).</summary>
        Public Enum edbtype
            eAccess = 0
            eSQLServer = 1
        End Enum

        ''' <summary>Takes where the licence data would be read from; nothing is read or checked, so it is not kept.</summary>
        Public Sub New(ByVal server As String, ByVal database As String, ByVal userID As String,
                       ByVal password As String, ByVal dbType As edbtype, ByVal key As String)
        End Sub

        ''' <summary>Would read the licence values from the database; there are none to read.</summary>
        Public Sub LoadValues()
        End Sub

        ''' <summary>Licence type text ("Trial", "Buy", ...): always empty, meaning no licence.</summary>
        Public Function LicenseType() As String
            Return ""
        End Function

        ''' <summary>Always True: the licence has expired.</summary>
        Public Function IsExpired() As Boolean
            Return True
        End Function

        ''' <summary>The day before today, so every check against it fails.</summary>
        Public ReadOnly Property ExpiryDate As Date
            Get
                Return Date.Today.AddDays(-1)
            End Get
        End Property

        ''' <summary>Days from today until ExpiryDate: always negative.</summary>
        Public Function GetExpiryDays() As Integer
            Return CInt((ExpiryDate - Date.Today).TotalDays)
        End Function

        ''' <summary>Number of licensed users: none.</summary>
        Public ReadOnly Property NoOfUsers As Integer
            Get
                Return 0
            End Get
        End Property

        ''' <summary>A new unique session id on every call.</summary>
        Public Function GetSessionID() As String
            Return Guid.NewGuid().ToString()
        End Function

    End Class

End Namespace
