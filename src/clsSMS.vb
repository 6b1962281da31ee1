Imports System.Runtime.InteropServices
Imports System.ComponentModel
''' <summary>
''' Holds four string settings with no checks on what is set: a URL, a user name, a password and a
''' sender name.
''' </summary>
Public Class clsSMS
    Private gs_URL As String, gs_UserName As String, gs_Password As String, gs_SenderName As String
    Public Property URL() As String
        Get
            Return gs_URL
        End Get
        Set(ByVal value As String)
            gs_URL = value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return gs_UserName
        End Get
        Set(ByVal value As String)
            gs_UserName = value
        End Set
    End Property

    ''' <summary>
    ''' PasswordPropertyText makes a PropertyGrid mask this value, and Category lists it under
    ''' Security there.
    ''' </summary>
    <PasswordPropertyText(True), Category(("Security")), _
     Description("Demonstrates PasswordPropertyTextAttribute")> _
    Public Property Password() As String
        Get
            Return gs_Password
        End Get
        Set(ByVal value As String)
            gs_Password = value
        End Set
    End Property

    Public Property SenderName() As String
        Get
            Return gs_SenderName
        End Get
        Set(ByVal value As String)
            gs_SenderName = value
        End Set
    End Property
End Class
