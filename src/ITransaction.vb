' Member for member identical to IMaster, yet a distinct type, so implementing one does not
' satisfy the other.
Imports System.Data.OleDb
Public Interface ITransaction
    Sub wp_Add()
    Sub wp_Edit()
    Sub wp_Delete()
    Sub wp_Fill()
    Sub wp_Retrieve()
    Sub wp_Clear()
    Function wf_Isvalid() As Boolean
End Interface
