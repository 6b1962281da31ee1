' Declares the controls and state for a Windows Forms screen whose widgets include date pickers, a
' date-range combo box, a show button, three data grids, a tree view, tab controls and docking
' windows. The class is Partial and carries the DesignerGenerated attribute, so the Windows Forms
' Designer owns this part. The constructor builds the base Form and then calls
' InitializeComponent. Dispose releases the component container before handing off to the base
' Form.
Imports System.Data.SqlClient
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDash_CancelEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in this class with Handles clauses receive these controls' events.
    ''' Assigning a new instance to one of these fields moves those handlers to the new control.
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
    Friend WithEvents grdCancelReason As System.Windows.Forms.DataGridView
    Friend WithEvents tabProduct As System.Windows.Forms.TabPage
    Friend WithEvents UltraDockManager1 As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents treeviewDashBoard As System.Windows.Forms.TreeView
    Friend WithEvents panelDashboard As System.Windows.Forms.Panel
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents tabOverview As System.Windows.Forms.TabPage
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents tabSource As System.Windows.Forms.TabPage
    Friend WithEvents _frmDash_CancelEnquiryAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents WindowDockingArea2 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow2 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents _frmDash_CancelEnquiryUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmDash_CancelEnquiryUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmDash_CancelEnquiryUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmDash_CancelEnquiryUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents ultraTabChildProduct As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grdCancelProduct As System.Windows.Forms.DataGridView
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grdProductValue As System.Windows.Forms.DataGridView
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel

    ''' <summary>
    ''' These class-level Dim fields are Private and shared by every method of the form. Their
    ''' values persist between calls for as long as the form lives, so a method may see what an
    ''' earlier call left behind.
    ''' </summary>
    Dim ls_SQL As String
    Dim ls_FromDate As String
    Dim ls_ToDate As String
    Dim wl_EmpID As Long
    Dim wl_TeamID As Long
    Dim wb_Flag As Boolean
    Dim wl_SelectedIndex As Long

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base Form must be constructed first. Until InitializeComponent assigns the control
        ' fields they are Nothing, so no code should touch a control before this call.
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, the only time managed objects may be
        ' released. components can be Nothing when no component needed the container, hence the
        ' check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the Form still frees its handle and child controls
        ' even when components was Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
