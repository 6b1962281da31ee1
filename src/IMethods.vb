' Same members as IMaster, except that wp_Fill receives the query text as a parameter.
Imports System.Data.OleDb
Public Interface IMethods
    Sub wp_Add()
    Sub wp_Edit()
    Sub wp_Delete()
    Sub wp_Fill(ByVal sqlQuery As String)
    Sub wp_Retrieve()
    Sub wp_Clear()
    Function wf_Isvalid() As Boolean
End Interface
