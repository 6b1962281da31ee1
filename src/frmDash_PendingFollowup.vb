' Partial Windows form built on an Infragistics tab control, holding text boxes, labels and
' DataGridViews for enquiry, follow-up and product count and value data. The constructor calls
' InitializeComponent, and Dispose releases the components container. Private fields keep enquiry,
' customer, employee and team IDs, a flag, and three DataTables for the form's methods to share.
Imports SpinsoKey.Ske8
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDash_PendingFollowup
    Inherits System.Windows.Forms.Form

    Implements ITransaction

    ''' <summary>
    ''' The WithEvents control fields have no initializers, so each stays Nothing until
    ''' InitializeComponent assigns it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on explicit disposal; the Nothing check covers a form
        ' whose components was never assigned.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, including finalization, so the form's own resources
        ' are released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
    Friend WithEvents ultraGrpboxHeader As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblTillDate As System.Windows.Forms.Label
    Friend WithEvents lblEmpName As System.Windows.Forms.Label
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grdProductCount As System.Windows.Forms.DataGridView
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grdProductValue As System.Windows.Forms.DataGridView

    Private wl_enqID As Long
    Private wl_cusID As Long
    ''' <summary>
    ''' These tables exist from construction, so they are never Nothing, but they start with no
    ''' columns or rows.
    ''' </summary>
    Private odt_RetEnquiry As New DataTable
    Private dt_EnqProdDetail As New DataTable
    Private dt_FollowUpDetail As New DataTable
    ''' <summary>
    ''' At class level, Dim is Private; both IDs start at 0 and wb_Flag starts False.
    ''' </summary>
    Dim wl_EmpID, wl_TeamID As Long
    Dim wb_Flag As Boolean

End Class
