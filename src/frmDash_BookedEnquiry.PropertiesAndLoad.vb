' Holds the dashboard form's filter settings and its load logic, and reloads the charts each time
' a tree node is picked. A caller sets the employee or team ID, the date range and the combo index
' before the form is shown. Load copies these values into the controls, builds the tree and
' selects the first child node, which raises AfterSelect. The shared wb_Flag makes that first
' selection use the preset IDs, while later selections read the ID from the node's Tag.
Imports System.Data.SqlClient

Partial Public Class frmDash_BookedEnquiry
    Inherits System.Windows.Forms.Form

    Private WithEvents ultraPieReasonChart As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ultraPieProductChart As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ultraPieProductValue As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ultraBookEnquiryChart As Infragistics.Win.UltraWinChart.UltraChart

#Region "Local Declarations"
#End Region

#Region "Properties"
    ''' <summary>
    ''' The property is untyped, so it is an Object. Whichever of the employee or team ID is zero
    ''' decides what the first AfterSelect loads.
    ''' </summary>
    Public Property wlEmpID
        Get
            Return wl_EmpID
        End Get
        Set(ByVal value)
            wl_EmpID = value
        End Set
    End Property

    Public Property FromDate
        Get
            Return ls_FromDate
        End Get
        Set(ByVal value)
            ls_FromDate = value
        End Set
    End Property

    Public Property ToDate
        Get
            Return ls_ToDate
        End Get
        Set(ByVal value)
            ls_ToDate = value
        End Set
    End Property
    Public Property wlTeamID
        Get
            Return wl_TeamID
        End Get
        Set(ByVal value)
            wl_TeamID = value
        End Set
    End Property
    Public Property ComboIndex
        Get
            Return wl_SelectedIndex
        End Get
        Set(ByVal value)
            wl_SelectedIndex = value
        End Set
    End Property

#End Region

#Region "Form Load"
    ''' <summary>
    ''' wb_Flag is set before the node is selected so that the AfterSelect this raises uses the
    ''' preset IDs rather than the node's Tag.
    ''' </summary>
    Private Sub frmDash_BookedEnquiry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            wb_Flag = True
            ' The stored value must convert to a date; otherwise an exception is raised and shown
            ' in the message box.
            dtpFromDate.Value = ls_FromDate
            dtpToDate.Value = ls_ToDate
            cboDateRange.SelectedIndex = wl_SelectedIndex
            wp_CreateTreeViewDashBoard()
            UltraDockManager1.ControlPanes.Item(0).Pinned = True
            treeviewDashBoard.Focus()
            ' This assumes the first root node has at least one child node; otherwise indexing
            ' throws.
            treeviewDashBoard.SelectedNode = treeviewDashBoard.Nodes(0).Nodes(0)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Treeview After Node Select"
    Private Sub treeviewDashBoard_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeviewDashBoard.AfterSelect
        Me.Cursor = Cursors.WaitCursor
        Try
            If wb_Flag = True Then
                ' If both IDs are zero, both branches run and the team view is left showing
                ' because it runs last.
                If wlTeamID = 0 Then
                    wp_Clear()
                    wp_FillEmployeeName()
                    wp_Fill()
                End If
                If wl_EmpID = 0 Then
                    wp_Clear()
                    wp_FillTeamName()
                    wp_FillTeamData()
                End If
                wb_Flag = False
            ElseIf wb_Flag = False Then
                Dim ls_TreeID As Object
                ls_TreeID = e.Node.Tag
                ' A numeric Tag is an employee ID. Otherwise the first character is dropped and
                ' the rest, if numeric, is a team ID; for example, "x12" gives team 12. Any other
                ' Tag leaves the view unchanged.
                If IsNumeric(ls_TreeID) Then
                    wl_EmpID = e.Node.Tag
                    wp_Clear()
                    wp_FillEmployeeName()
                    wp_Fill()
                    ' Zeroing the other ID keeps only one of employee or team active for the next
                    ' selection.
                    wl_TeamID = 0
                Else
                    ls_TreeID = e.Node.Tag.ToString.Substring(1)
                    If IsNumeric(ls_TreeID) Then
                        wl_TeamID = ls_TreeID
                        wp_Clear()
                        wp_FillTeamName()
                        wp_FillTeamData()
                        wl_EmpID = 0
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        ' Runs after both success and handled errors, so the cursor is always restored.
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

End Class
