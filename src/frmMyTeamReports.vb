' Holds the designer-declared side of a Windows Forms report window: its control fields, its
' constructor and its disposal. The fields cover a tree view, a grid with an Excel exporter, a
' tool strip with option menu items, a dock manager with its docking and unpinned tab areas, and
' date pickers with a context menu. The constructor must build every control before any field is
' used. Dispose releases the component container before the base form is torn down. Two private
' fields, an export flag and a numeric id, are declared here but never assigned.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMyTeamReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates the controls and assigns these fields, so it must run first.
    ''' Until then each WithEvents field is Nothing and any access to it fails.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only when disposing is True, that is, on an explicit Dispose
        ' call rather than finalization. The Nothing check skips the call when no container was
        ' ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths, so the form's own resources are released even when the container was
        ' skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these controls. Reassigning a field
    ''' moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents tvReports As System.Windows.Forms.TreeView
    Friend WithEvents ultragrdReports As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnExportToExcel As System.Windows.Forms.Button
    Friend WithEvents excelExportsReports As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblHead As System.Windows.Forms.Label
    Friend WithEvents tsbExportToExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsddbOptions As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiFilter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAggregate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbFieldChooser As System.Windows.Forms.ToolStripButton
    Friend WithEvents udmReport As Infragistics.Win.UltraWinDock.UltraDockManager
    ''' <summary>
    ''' These dock manager parts are typed fields like the rest and are only reachable through code
    ''' that assigns them.
    ''' </summary>
    Friend WithEvents _frmMyTeamReportsAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents _frmMyTeamReportsUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmMyTeamReportsUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmMyTeamReportsUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmMyTeamReportsUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents btnDates As System.Windows.Forms.Button
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents Cmsquickdates As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmithisweek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLastWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiThisMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLastMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiThisYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLastYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAll As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes these Private. They keep their defaults, False and 0, until other
    ''' code in the partial class assigns them.
    ''' </summary>
    Dim bw_Export As Boolean
    Dim wl_ModID As Long

End Class
