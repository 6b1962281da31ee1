Imports System.Data.SqlClient
Imports System.Math
Imports System.Security.Permissions
Imports Microsoft.Office.Interop
Partial Public Class frmMyTeam
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' With an empty body, Visual Basic returns the default False to every caller.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    ''' <summary>
    ''' Calling this ITransaction member currently does nothing.
    ''' </summary>
    Public Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

End Class
