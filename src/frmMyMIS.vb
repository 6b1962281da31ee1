' Partial Windows Forms window built on the docking and group-box controls of the Infragistics
' library it references, and it implements IMaster. Its fields hold the designer-created controls:
' a tool strip with a close button, a tree view, a data grid, status, employee and team combo
' boxes, from and to date pickers with a quick-date context menu, and show, zoom and next buttons.
' It also keeps a Long field and a DataTable. The constructor builds the controls, and Dispose
' releases the designer's component container before the base form is torn down.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMyMIS
    Inherits System.Windows.Forms.Form
    Implements IMaster

#Region "Global Variables/Collections"

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets Handles clauses bind to their events, and Friend
    ''' opens them to other code in the assembly.
    ''' </summary>
    Friend WithEvents tsMIS As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tvMIS As System.Windows.Forms.TreeView
    ''' <summary>
    ''' The dock manager works with the auto-hide control, the docking area, the dockable window and
    ''' the unpinned tab areas for all four edges declared below.
    ''' </summary>
    Friend WithEvents udmMIS As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents _frmMyMISAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents _frmMyMISUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmMyMISUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmMyMISUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmMyMISUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents grdMIS As System.Windows.Forms.DataGridView
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnDates As System.Windows.Forms.Button
    ''' <summary>
    ''' This menu holds the six period items declared below.
    ''' </summary>
    Friend WithEvents cmsQuickDates As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiThisWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLastWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiThisMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLastMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiThisYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLastYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents txtCount As System.Windows.Forms.TextBox
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents cboEmployee As System.Windows.Forms.ComboBox
    Friend WithEvents lblEmployee As System.Windows.Forms.Label
    Friend WithEvents cboTeam As System.Windows.Forms.ComboBox
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents ttMIS As System.Windows.Forms.ToolTip
    Friend WithEvents btnZoom As System.Windows.Forms.Button
    Friend WithEvents pbLine As System.Windows.Forms.PictureBox
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblMIS As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblMy As System.Windows.Forms.Label
    Friend WithEvents lblDisplay As System.Windows.Forms.Label

    Private wl_ModID As Long

    ''' <summary>
    ''' The table is created as the instance is built, so it is an empty, non-Nothing DataTable even
    ''' before InitializeComponent runs.
    ''' </summary>
    Private odt_Table As New DataTable

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Every WithEvents control field stays Nothing until InitializeComponent has run, so it must
    ''' come first.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws.
        Try
            ' When disposing is False, other managed objects are left alone, and components is
            ' Nothing when no component needed the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

End Class
