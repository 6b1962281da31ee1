' Declares a dashboard form and the controls it is built from: a docked tree view and panel, tab
' pages holding DataGridView grids with labels, and a header group with a date-range combo,
' From/To date pickers and a Show button. The constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' form cleans up. A few private fields hold an SQL string, date bounds, employee and team ids, a
' flag and a selected index.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinToolbars
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing.PrinterSettings
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.VisualBasic
Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDash_BookedEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field below stays
    ''' Nothing until it is created there.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only when disposing is True, meaning Dispose was called
        ' explicitly rather than from finalization. The Nothing check covers a form whose designer
        ' added no component needing the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own handle and child controls are
        ' released even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The dock manager owns both DockableWindows and their WindowDockingAreas. The four unpinned
    ''' tab areas and the auto-hide control are where a docked window goes when it is unpinned to an
    ''' edge.
    ''' </summary>
    Friend WithEvents UltraDockManager1 As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents treeviewDashBoard As System.Windows.Forms.TreeView
    Friend WithEvents _frmDash_BookedEnquiryAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents _frmDash_BookedEnquiryUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmDash_BookedEnquiryUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmDash_BookedEnquiryUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents _frmDash_BookedEnquiryUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents panelDashboard As System.Windows.Forms.Panel
    Friend WithEvents WindowDockingArea2 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow2 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents tabOverview As System.Windows.Forms.TabPage
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents tabSource As System.Windows.Forms.TabPage
    Friend WithEvents ultralblHeadType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grdBookReason As System.Windows.Forms.DataGridView
    Friend WithEvents tabProduct As System.Windows.Forms.TabPage
    Friend WithEvents ultraTabChildProduct As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grdProductCount As System.Windows.Forms.DataGridView
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grdProductValue As System.Windows.Forms.DataGridView
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ultraGrpboxHeader As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblEmpName As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    ''' <summary>
    ''' The date-range choice sits beside the From and To pickers and the Show button within
    ''' ultraGrpboxHeader.
    ''' </summary>
    Friend WithEvents cboDateRange As System.Windows.Forms.ComboBox
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnShow As System.Windows.Forms.Button

    ''' <summary>
    ''' These fields are private to the form and start with default values: Nothing for the strings,
    ''' 0 for the 64-bit Long ids and index, and False for wb_Flag.
    ''' </summary>
    Dim ls_SQL As String
    ''' <summary>
    ''' The date bounds are kept as strings, not DateTime values, so any formatting applied to them
    ''' happens before they are stored.
    ''' </summary>
    Dim ls_FromDate, ls_ToDate As String
    Dim wl_EmpID As Long
    Dim wl_TeamID As Long
    Dim wb_Flag As Boolean
    Dim wl_SelectedIndex As Long

End Class
