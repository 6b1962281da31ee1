' Declares the add, edit, delete, fill, retrieve and clear operations plus a Boolean validity
' check that implementers must provide.
Imports System.Data.OleDb
Public Interface IMaster
    Sub wp_Add()
    Sub wp_Edit()
    Sub wp_Delete()
    Sub wp_Fill()
    Sub wp_Retrieve()
    Sub wp_Clear()
    Function wf_Isvalid() As Boolean
End Interface
