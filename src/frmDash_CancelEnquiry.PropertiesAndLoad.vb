Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class frmDash_CancelEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Private WithEvents ultraPieReasonChart As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ultraCancelEnquiryChart As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ultraPieProductChart As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ultraPieProductValue As Infragistics.Win.UltraWinChart.UltraChart

    ''' <summary>
    ''' These properties are untyped, so values are converted implicitly when stored into the Long
    ''' and String fields.
    ''' </summary>
    Public Property wlEmpID() 'Holds the empid value passed by usercontrol
        Get
            Return wl_EmpID
        End Get
        Set(ByVal Value)
            wl_EmpID = Value  'Initialize empid
        End Set
    End Property
    Public Property FromDate() 'Holds the fromdate value passed by usercontrol
        Get
            Return ls_FromDate
        End Get
        Set(ByVal Value)
            ls_FromDate = Value  'Initialize fromdate
        End Set
    End Property
    Public Property ToDate() 'holds thr todate value passed by usercontrol
        Get
            Return ls_ToDate
        End Get
        Set(ByVal Value)

            ls_ToDate = Value  'initialize todate
        End Set
    End Property
    Public Property wlTeamID() 'holds he teamid value passed by usercontrol
        Get
            Return wl_TeamID
        End Get
        Set(ByVal Value)
            wl_TeamID = Value  'Initialize teamid
        End Set
    End Property
    Public Property ComboIndex() 'holds teh index value passed by usercontrol
        Get
            Return wl_SelectedIndex
        End Get
        Set(ByVal Value)
            wl_SelectedIndex = Value  'Initialize index
        End Set
    End Property
    Private Sub frmDash_CancelEnquiry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' The flag makes the first AfterSelect, raised by setting SelectedNode below, load the
            ' employee or team passed in by the caller rather than reading the node's tag.
            wb_Flag = True
            ' Must be -1 or a valid item index for the combo.
            cboDateRange.SelectedIndex = wl_SelectedIndex 'call the data index
            ' The string is converted to a date implicitly. It must parse and lie within the
            ' picker's range, or Load stops at the Catch.
            dtpFromDate.Value = ls_FromDate 'Initialize fromdate
            dtpToDate.Value = ls_ToDate 'Initialzie todate
            wp_CreateTreeViewDashBoard() 'Call treeview

            ' This assumes the dock manager has at least one pane.
            UltraDockManager1.ControlPanes(0).Pinned = True   'Initialize pinned to true
            treeviewDashBoard.Focus()  'call focus fucntion to set focus on treeview
            ' This raises AfterSelect. It needs at least one root node with a child, or the
            ' exception skips the rest of Load and shows a message.
            treeviewDashBoard.SelectedNode = treeviewDashBoard.Nodes(0).Nodes(0) 'set deafault selected to node

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS") 'Handle Exception
        End Try
    End Sub
    Private Sub treeviewDashBoard_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeviewDashBoard.AfterSelect
        Me.Cursor = Cursors.WaitCursor
        Dim ls_Tagvalue As Object
        Try
            If wb_Flag Then

                ' If both ids are zero, both this block and the next run, so the team data
                ' replaces the employee data. If both are non-zero, neither block runs.
                If wlTeamID = 0 Then      'teamid = 0

                    wp_Clear()
                    wp_FillEmployeeName()
                    wp_Fill()
                End If

                If wl_EmpID = 0 Then 'empid = 0
                    wp_Clear()
                    wp_FillTeamName()
                    wp_FillTeamData()

                End If

                ' From now on, selections come from the node tag.
                wb_Flag = False 'initialize flag beocmes False
            Else
                If Not wb_Flag Then

                    ls_Tagvalue = e.Node.Tag 'hold empid,teamid
                    ' A numeric tag is an employee id. Any other tag is one prefix character
                    ' followed by the team id.
                    If IsNumeric(ls_Tagvalue) Then
                        wl_EmpID = e.Node.Tag 'holds empid 
                        wp_Clear()
                        wp_FillEmployeeName()
                        wp_Fill()
                        ' The other id is zeroed only after the fill, so exactly one id stays
                        ' non-zero for the next selection.
                        wl_TeamID = 0

                    Else
                        ' For example, a one-letter prefix followed by 12 gives team 12. A missing
                        ' or empty tag throws here, and the Catch below reports it.
                        ls_Tagvalue = e.Node.Tag.ToString.Substring(1) 'holds teamid
                        If IsNumeric(ls_Tagvalue) Then

                            wl_TeamID = ls_Tagvalue 'holds teamid
                            wp_Clear()
                            wp_FillTeamName()
                            wp_FillTeamData()
                            wl_EmpID = 0
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS") 'Handle Exception
        End Try
        ' Outside the Try, so the cursor is restored even after an error.
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
