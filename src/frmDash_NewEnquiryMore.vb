' A partial Windows Forms class whose other code is generated by the designer, and which
' implements ITransaction. It declares the form's labels, grids, tab pages and Infragistics tab
' and label controls, plus private state: a SQL string, a from/to date pair, employee, enquiry,
' customer and team IDs, a selected index, a flag and three DataTables for enquiries, product
' details and follow-ups. The constructor builds the controls, and Dispose releases the component
' container.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDash_NewEnquiryMore
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so Handles clauses can bind to them; each stays Nothing until assigned,
    ''' so no handler can run before the controls are created.
    ''' </summary>
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblEnqTime As System.Windows.Forms.Label
    Friend WithEvents lblEnqDate As System.Windows.Forms.Label
    Friend WithEvents lblEnquiryNo As System.Windows.Forms.Label
    Friend WithEvents tpProductDetails As System.Windows.Forms.TabPage
    Friend WithEvents grdProductDetail As System.Windows.Forms.DataGridView
    Friend WithEvents lblProductDetails As System.Windows.Forms.Label
    Friend WithEvents tpFollowup As System.Windows.Forms.TabPage
    Friend WithEvents grpboxNextFollowupDetails As System.Windows.Forms.GroupBox
    Friend WithEvents txtNextFollowupTime As System.Windows.Forms.TextBox
    Friend WithEvents txtNextFollowupRemarks As System.Windows.Forms.TextBox
    Friend WithEvents txtNextFollowupDate As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents grdFollowUp As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdEnquiry As System.Windows.Forms.DataGridView
    Friend WithEvents ultraLblHeadChart As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tabProduct As System.Windows.Forms.TabPage
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grdProductCount As System.Windows.Forms.DataGridView
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grdProductValue As System.Windows.Forms.DataGridView
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel

    ''' <summary>
    ''' A class-level Dim is Private; these strings start as Nothing and the Long fields as 0 until
    ''' code sets them.
    ''' </summary>
    Dim ls_SQL As String
    Dim ls_FromDate As String
    Dim ls_ToDate As String
    Dim wl_EmpID As Long
    Dim wl_EnqID As Long
    Dim wl_cusID As Long
    Dim wl_SelectedIndex As Long
    ''' <summary>
    ''' Created with the instance, so each table is empty but never Nothing, even before any data is
    ''' loaded.
    ''' </summary>
    Private odt_RetEnquiry As New DataTable
    Private dt_EnqProdDetail As New DataTable
    Private dt_FollowUpDetail As New DataTable
    Private wl_TeamID As Long
    Private wb_Flag As Boolean

    ''' <summary>
    ''' InitializeComponent must run first; until it does, every control field above is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when called from the finalizer, so the container is left alone then,
        ' and components may be Nothing if no components were added.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own handle and resources are released
        ' even when nothing else was disposed.
        MyBase.Dispose(disposing)
    End Sub
End Class
