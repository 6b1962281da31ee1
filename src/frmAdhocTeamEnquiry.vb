' Windows Forms partial class for a form that implements ITransaction and holds its controls plus
' private state: three Long IDs, eight DataTables, and five Boolean flags. The constructor only
' runs InitializeComponent, and Dispose frees the component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAdhocTeamEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose, never from the finalizer path,
        ' and only if it exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases and runs last.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents btnViewQuotation As System.Windows.Forms.Button
    Friend WithEvents chkShowNextDetail As System.Windows.Forms.CheckBox
    Friend WithEvents grdFollowUp As System.Windows.Forms.DataGridView
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblReAssignDetails As System.Windows.Forms.Label
    Friend WithEvents grdReAssign As System.Windows.Forms.DataGridView
    Friend WithEvents WindowDockingArea2 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow2 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow

    ''' <summary>
    ''' These Long fields start at zero until assigned.
    ''' </summary>
    Private wl_enqID As Long
    Private wl_EmpId As Long
    Private wl_TeamID As Long
    ''' <summary>
    ''' Each table is created with the form, so it starts empty but not Nothing.
    ''' </summary>
    Private dt_ProductDetail As New DataTable
    Private dt_FollowUpAttachment As New DataTable
    Private dt_FollowupLink As New DataTable
    Private dt_OrderProductDetail As New DataTable
    Private dt_FollowupDetails As New DataTable
    Private dt_FollowupFTP As New DataTable
    Private odt_Quotation As New DataTable
    Private odt_ReAssign As New DataTable
    ''' <summary>
    ''' All these flags start False.
    ''' </summary>
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean
    Private wb_FTP_Unable As Boolean
    Private wl_QhID As Long
#Region "  Constructor  "

    ''' <summary>
    ''' Any further setup must come after InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

End Class
