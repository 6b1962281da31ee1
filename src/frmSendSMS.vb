' The form's declaration half: it builds the controls through InitializeComponent, releases the
' designer's component container on disposal, and declares the controls and working state. The
' working state is five pairs of Main/Select DataTables (product, customer type, region, enquiry
' type and source), a grid table, six selection strings and a Long. Every field here starts either
' as an empty table or at its default value.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSendSMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The control fields below stay Nothing until InitializeComponent runs, so any constructor
    ''' code that touches them must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs if disposing the component container
        ' throws, so the form's own resources are released in every case.
        Try
            ' When disposing is False, the call comes from finalization, so the managed container
            ' is left alone; the Nothing check also covers a form that never created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, handler methods can attach to these controls through Handles clauses, and
    ''' Friend makes the controls reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents btnRemove_ALL_Custtypeto As System.Windows.Forms.Button
    Friend WithEvents btnRemove_ALL_ProductTo As System.Windows.Forms.Button
    Friend WithEvents btnAdd_ALL_ProductTo As System.Windows.Forms.Button
    Friend WithEvents chkboxAllSource As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxAllCustType As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxAllRegion As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxAllProduct As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxAllType As System.Windows.Forms.CheckBox
    Friend WithEvents btnRemove_Fromtypeto As System.Windows.Forms.Button
    Friend WithEvents btnAddTotypeto As System.Windows.Forms.Button
    Friend WithEvents btnRemove_ALL_Fromtypeto As System.Windows.Forms.Button
    Friend WithEvents btnAddALLTotypeto As System.Windows.Forms.Button
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFromDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents lstboxTypeTo As System.Windows.Forms.ListBox
    Friend WithEvents lstboxTypeFrom As System.Windows.Forms.ListBox
    Friend WithEvents panelEnqType As System.Windows.Forms.Panel
    Friend WithEvents panelEnqSource As System.Windows.Forms.Panel
    Friend WithEvents panelCustType As System.Windows.Forms.Panel
    Friend WithEvents panelCustRegion As System.Windows.Forms.Panel
    Friend WithEvents panelProduct As System.Windows.Forms.Panel
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblGTotal As System.Windows.Forms.Label
    Friend WithEvents lblSuccess As System.Windows.Forms.Label
    Friend WithEvents lblFail As System.Windows.Forms.Label
    Friend WithEvents lblGtotalCount As System.Windows.Forms.Label
    Friend WithEvents lblSuccessCount As System.Windows.Forms.Label
    Friend WithEvents lblFailCount As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents picContinue As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents lblSmstextTitle As System.Windows.Forms.Label
    Friend WithEvents lblTypeAndRegion As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ttSMS As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' These New DataTable initializers run on every construction, before InitializeComponent, so
    ''' each table exists, empty and schema-less, before the form shows.
    ''' </summary>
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
    ''' This table has no New, unlike the others, so it stays Nothing until assigned, and reading it
    ''' before then throws NullReferenceException.
    ''' </summary>
    Dim dt_CustomerGrid As DataTable

    Dim ws_ProductSelection As String
    Dim ws_CustTypeSelection As String
    Dim ws_RegionSelection As String
    Dim ws_EnquiryTypeSelection As String
    Dim ws_SourceSelection As String
    Dim ws_EnquiryDate As String

    ''' <summary>
    ''' As a Long field with no initializer, it holds 0 until some code assigns it.
    ''' </summary>
    Dim wl_ModID As Long

End Class
