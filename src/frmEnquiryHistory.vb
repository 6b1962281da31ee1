' Holds an enquiry history form's state: five Int64 identifiers, eight DataTables and four Boolean
' flags, with a constructor that only builds the designer controls.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class frmEnquiryHistory : Inherits System.Windows.Forms.Form

    Private wl_enqID As Int64
    Private wl_EmpId As Int64
    Private wl_TeamID As Int64

    ''' <summary>
    ''' Each table is created empty with the form instance, so it is never Nothing before being
    ''' filled.
    ''' </summary>
    Dim dt_ProductDetail As New DataTable
    Dim dt_FollowUpAttachment As New DataTable
    Dim dt_FollowupLink As New DataTable
    Dim dt_OrderProductDetail As New DataTable
    Dim dt_FollowupDetails As New DataTable
    Dim dt_FollowupFTP As New DataTable
    Dim odt_Quotation As New DataTable
    Dim odt_ReAssign As New DataTable

    Dim bw_Add As Boolean
    Dim bw_Modify As Boolean
    Dim bw_Delete As Boolean
    Dim wb_FTP_Unable As Boolean
    Dim wl_ModID As Int64
    Dim wl_QhID As Int64

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
