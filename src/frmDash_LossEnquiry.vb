' Declares the designer half of a dashboard form built from standard WinForms controls and
' Infragistics docking, tab, group box and label controls, and marks the class as implementing
' ITransaction. The constructor runs InitializeComponent, and the Dispose override releases the
' designer's component container before the base form cleans up. The Declaration region holds
' form-level state: two date strings, a SQL string, two Long IDs, a Boolean flag and a Long index.
Imports Microsoft.Office.Interop

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDash_LossEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' InitializeComponent has to run before anything else in the constructor, because until then
    ''' every WithEvents control field below is still Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing argument is True only on an explicit Dispose call, not on the finalizer
        ' path. The components container can be Nothing, so the check avoids a
        ' NullReferenceException.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not disposing is True, so the form's own window resources
        ' are released on both paths.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With Friend WithEvents, assigning a new control to one of these fields moves any
    ''' Handles-clause event handlers onto that new control.
    ''' </summary>
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents ultraGrpboxHeader As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblEmpName As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents cboDateRange As System.Windows.Forms.ComboBox
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents grdLossReason As System.Windows.Forms.DataGridView
    Friend WithEvents tabProduct As System.Windows.Forms.TabPage
    Friend WithEvents UltraDockManager1 As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents treeviewDashBoard As System.Windows.Forms.TreeView
    Friend WithEvents panelDashboard As System.Windows.Forms.Panel
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents tabOverview As System.Windows.Forms.TabPage
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents tabSource As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The auto-hide control, docking areas, dockable windows and four unpinned tab areas serve
    ''' UltraDockManager1, which can pin or slide out the docked panes.
    ''' </summary>
    Friend WithEvents _frmDash_LossEnquiryAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents WindowDockingArea2 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow2 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents _frmDash_LossEnquiryUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmDash_LossEnquiryUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmDash_LossEnquiryUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmDash_LossEnquiryUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents ultraTabChildProduct As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grdLossProduct As System.Windows.Forms.DataGridView
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grdProductValue As System.Windows.Forms.DataGridView
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel

#Region "Declaration"
    ''' <summary>
    ''' Class-level Dim fields are Private and start as Nothing for String, 0 for Long and False for
    ''' Boolean until code assigns them.
    ''' </summary>
    Dim ls_SQL As String
    Dim ls_FromDate As String
    Dim ls_ToDate As String

    Dim wl_EmpID As Long
    Dim wl_TeamID As Long

    Dim wb_Flag As Boolean
    Dim wl_SelectedIndex As Long
#End Region

End Class
