' Declares a Windows Forms dialog that shows open-enquiry detail on two tabbed pages, with one
' grid of product counts and one of product values under a header showing an employee name and a
' till date. Form-level fields hold query text, a date range, record IDs, a flag and three data
' tables for the form's other members to share.
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinChart

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDash_OpenEnquiryDetail
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Unpinned tab areas for the docking manager on the top, right and left edges.
    ''' </summary>
    Friend WithEvents _frmDash_OpenEnquiryDetailUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmDash_OpenEnquiryDetailUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _frmDash_OpenEnquiryDetailUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    ''' <summary>
    ''' Standard DataGridView rather than an Infragistics grid.
    ''' </summary>
    Friend WithEvents grdProductCount As System.Windows.Forms.DataGridView
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grdProductValue As System.Windows.Forms.DataGridView
    Friend WithEvents ultraGrpboxHeader As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblTillDate As System.Windows.Forms.Label
    Friend WithEvents lblEmpName As System.Windows.Forms.Label

    'BSE - Business Specific Events Region
    '------------ Declarations
    Dim ls_SQL As String
    ''' <summary>
    ''' Date range kept as strings.
    ''' </summary>
    Dim ls_FromDate As String
    Dim ls_ToDate As String
    Dim wl_EmpID As Long
    Dim wl_EnqID As Long
    Dim wl_cusID As Long
    Dim wl_TeamID As Long
    Dim wb_Flag As Boolean
    ''' <summary>
    ''' Created as the instance is built, so these tables are never Nothing when the form's members
    ''' use them.
    ''' </summary>
    Dim odt_RetEnquiry As New DataTable
    Dim dt_EnqProdDetail As New DataTable
    Dim dt_FollowUpDetail As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit dispose, and only when the designer
        ' created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases so the base form still frees its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
