' Declares a Windows Forms form whose state is paired DataTables (a Main and a Select table for
' products, customer types, regions, enquiry types and sources), matching selection strings, a
' flag and a Long ID. Each paired table is created with the form, the constructor builds the
' controls through InitializeComponent, and Dispose releases the designer's component container.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSendMail
    Inherits System.Windows.Forms.Form

    Dim dt_ProductListMain As New DataTable
    Dim dt_ProductListSelect As New DataTable
    Dim dt_CustomerTypeMain As New DataTable
    Dim dt_CustomerTypeSelect As New DataTable
    Dim dt_CustomerRegionMain As New DataTable
    Dim dt_CustomerRegionSelect As New DataTable

    Dim dt_EnquiryTypeMain As New DataTable
    Dim dt_EnquiryTypeSelect As New DataTable

    Dim dt_SourceMain As New DataTable
    Dim dt_SourceSelect As New DataTable

    ''' <summary>
    ''' Unlike the tables above, this one has no New, so it stays Nothing until something assigns
    ''' it.
    ''' </summary>
    Dim dt_CustomerGrid As DataTable

    Dim ws_ProductSelection As String
    Dim ws_CustTypeSelection As String
    Dim ws_RegionSelection As String
    Dim ws_EnquiryTypeSelection As String
    Dim ws_SourceSelection As String
    Dim ws_EnquiryDate As String

    Dim ws_Flag As Boolean
    Dim wl_ModID As Long

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if releasing the components throws.
        Try
            ' Components are released only on an explicit dispose (disposing True) and only if the
            ' container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ttSemdMail As System.Windows.Forms.ToolTip

End Class
