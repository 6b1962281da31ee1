Imports System.ComponentModel
''' <summary>
''' The FTP settings that frmFTPControlPanel's property grid edits: the FTP root URL and its
''' credentials, the password shown masked.
''' </summary>
Public Class clsControlBind
    Private gs_URL As String, gs_UserID As String, gs_Password As String
    Public Property URL() As String
        Get
            Return gs_URL
        End Get
        Set(ByVal value As String)
            gs_URL = value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return gs_UserID
        End Get
        Set(ByVal value As String)
            gs_UserID = value
        End Set
    End Property

    <PasswordPropertyText(True)> _
    Public Property Password() As String
        Get
            Return gs_Password
        End Get
        Set(ByVal value As String)
            gs_Password = value
        End Set
    End Property
End Class

''' <summary>
''' The object frmSettings creates for its settings; the screen binds its settings to combos.
''' </summary>
Public Class clsDMSSettings
End Class
