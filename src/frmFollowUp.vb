' Declares a form's controls and per-instance state, builds its controls in the constructor and
' releases the designer's component container on disposal, and the class implements ITransaction.
' Controls are declared WithEvents so Handles clauses can bind to their events, and the DataTable
' fields are created along with the form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses, and such
    ''' handlers are rewired automatically whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents cmsFTP As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiViewFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAddFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDeleteFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAddFTPFile_contextmenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblQuotation As System.Windows.Forms.Label
    Friend WithEvents grdQuotation As System.Windows.Forms.DataGridView
    Friend WithEvents utcFollowup As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents utpcGeneral As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents utpcTeam As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents btnRefreshQuotation As System.Windows.Forms.Button
    Friend WithEvents btnAddQuotation As System.Windows.Forms.Button
    Friend WithEvents btnViewQuotation As System.Windows.Forms.Button

    Private wl_enqID As Long
    ''' <summary>
    ''' Each table is created with New at construction, so it begins empty, with no columns or rows,
    ''' rather than Nothing, and can be read without a Nothing check.
    ''' </summary>
    Private dt_FollowUpDetail As New DataTable
    Private dt_FollowUpAttachment As New DataTable
    Private dt_FollowupLink As New DataTable
    Private dt_FollowupFTP As New DataTable
    Private dt_ProductDetail As New DataTable
    Private odt_Quotation As New DataTable

    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean
    Private ls_FileFrom As String
    Private wl_TypeId As Long
    Private wd_ClosureDt As String
    ''' <summary>
    ''' Starts at 0, and bl_ResetTimer starts at False; the Long and Boolean fields above without
    ''' initializers get these same defaults from the language.
    ''' </summary>
    Private ll_RemindEnqID As Long = 0
    Private bl_ResetTimer As Boolean = False
    ''' <summary>
    ''' Dim at class level declares a Private field, the same access as the Private lines around it.
    ''' </summary>
    Dim wb_FTP_Unable As Boolean
    Dim wb_IsFTP As Boolean
    Private wl_ModID As Long
    Private wl_QhID As Long

    ''' <summary>
    ''' InitializeComponent must run first, since until it does every WithEvents control field is
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag limits cleanup of managed components to explicit Dispose calls, and
        ' the Nothing check covers a form whose components container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases so the Form releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
