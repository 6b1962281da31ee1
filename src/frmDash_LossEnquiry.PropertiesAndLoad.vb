' Carries caller-supplied settings into a loss enquiry dashboard form and applies them on load.
' Callers set the date, index, employee and team properties before showing the form; the Load
' handler copies dates and index into the controls, builds the tree, pins the first dock pane and
' selects the first child node.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Core.Layers
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.Win


Partial Public Class frmDash_LossEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Private WithEvents ultraPieReasonChart As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ultraLossEnquiryChart As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ultraPieProductChart As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ultraPieProductValue As Infragistics.Win.UltraWinChart.UltraChart



    ''' <summary>
    ''' Declared without an As clause, so each property takes and returns Object and only reads or
    ''' writes its field.
    ''' </summary>
    Public Property wlEmpID()
        Get
            Return wl_EmpID
        End Get
        Set(ByVal value)
            wl_EmpID = value
        End Set
    End Property

    Public Property FromDate()
        Get
            Return ls_FromDate
        End Get
        Set(ByVal value)
            ls_FromDate = value
        End Set
    End Property

    Public Property ToDate()
        Get
            Return ls_ToDate
        End Get
        Set(ByVal value)
            ls_ToDate = value
        End Set
    End Property

    Public Property ComboIndex()
        Get
            Return wl_SelectedIndex
        End Get
        Set(ByVal value)
            wl_SelectedIndex = value
        End Set
    End Property

    Public Property wlTeamID()
        Get
            Return wl_TeamID
        End Get
        Set(ByVal value)
            wl_TeamID = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the fields set through the properties, so they must be assigned before the form is
    ''' shown.
    ''' </summary>
    Private Sub frmDash_LossEnquiry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Set before the combo and date pickers are assigned, so it is already True when those
            ' assignments run.
            wb_Flag = True

            cboDateRange.SelectedIndex = wl_SelectedIndex

            dtpFromDate.Value = ls_FromDate
            dtpToDate.Value = ls_ToDate

            wp_CreateTreeViewDashBoard()
            UltraDockManager1.ControlPanes.Item(0).Pinned = True
            treeviewDashBoard.Focus()
            ' Needs a root node with at least one child; otherwise the exception is caught and
            ' shown in a box titled "EQMS".
            treeviewDashBoard.SelectedNode = treeviewDashBoard.Nodes.Item(0).Nodes.Item(0)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' With no Return, this yields False.
    ''' </summary>
    Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

End Class
