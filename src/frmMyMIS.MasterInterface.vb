' Implements the IMaster contract for the MIS form, with wp_Fill as the member that does the work.
' LoadMIS stores a module id in wl_ModID, and wp_Fill later branches on it. That branch decides
' which filter combo boxes are shown, where they sit on the form and which database rows fill
' them. Every member catches exceptions and reports them in an "EQMS" critical message box.
' Closing the form clears the shared ObjectForm reference to it.
Partial Public Class frmMyMIS
    Inherits System.Windows.Forms.Form
    Implements IMaster

    Private WithEvents ucMIS As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ucLine As Infragistics.Win.UltraWinChart.UltraChart

    ''' <summary>
    ''' The value must be set before wp_Fill runs, because wp_Fill reads wl_ModID. Any value other
    ''' than the organization or team preventive ids hides both the employee and team filters.
    ''' </summary>
    Public Property LoadMIS() As Int64
        Get
            Return wl_ModID
        End Get
        Set(ByVal value As Int64)
            wl_ModID = value
        End Set
    End Property

#Region "Implementation of method in Interface"

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' fill the comboboxes
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try
            ' Returns the sysChild rows with syspID = 1, plus '<<All>>' and 'Open' rows that both
            ' carry the value '0'. UNION drops duplicates, so each extra row appears once even
            ' though it is selected per sysChild row. An empty sysChild table yields no extra
            ' rows. Because both extra rows hold '0', SelectedValue cannot tell them apart.
            Dim ls_SQL As String = "SELECT syscID,syscName FROM sysChild WHERE syspID = 1 UNION " & _
            " SELECT '0','<<All>>' FROM sysChild " & _
            " UNION " & " SELECT '0','Open' FROM sysChild"

            'fill the cbo of status
            cboStatus.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboStatus.DisplayMember = "syscName"
            cboStatus.ValueMember = "syscID"
            ' With no ORDER BY, index 0 is whichever row the query returns first. The guard avoids
            ' the out-of-range error that selecting index 0 in an empty list would raise.
            If cboStatus.Items.Count > 0 Then cboStatus.SelectedIndex = 0
            ' Each case lays out its own controls in a fixed order, so the status filter and Show
            ' button move down to make room for the rows above them.
            Select Case wl_ModID
                Case EnumApplication.MyMIS.MyOrganizationPreventive
                    lblMIS.Text = "(Organization)"
                    lblEmployee.Visible = True
                    cboEmployee.Visible = True
                    ' Labels sit 3 pixels below their combo boxes to line up with the text. The
                    ' status row is pushed about 31 pixels down, under the employee row.
                    lblEmployee.Location = New Point(231, 135)
                    cboEmployee.Location = New Point(311, 132)
                    lblStatus.Location = New Point(231, 166)
                    cboStatus.Location = New Point(311, 163)
                    btnShow.Location = New Point(548, 161)
                    ' Lists employees whose empIsActive equals the literal
                    ' ClsValueParser.BooleanValue(True) returns, plus an '<<All>>' row with id
                    ' '0'.
                    ls_SQL = "SELECT empID,empName FROM Employee WHERE empIsActive = " _
                            & ClsValueParser.BooleanValue(True) & "" & " UNION " & " SELECT '0','<<All>>'" _
                            & " FROM Employee"
                    'fill the cboEmployee
                    cboEmployee.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
                    cboEmployee.DisplayMember = "empName"
                    cboEmployee.ValueMember = "empID"
                    If cboEmployee.Items.Count > 0 Then cboEmployee.SelectedIndex = 0
                Case EnumApplication.MyMIS.MyTeamPreventive
                    lblMIS.Text = "(Team)"
                    lblEmployee.Visible = True
                    cboEmployee.Visible = True
                    lblTeam.Visible = True
                    cboTeam.Visible = True
                    ' The team row takes the first slot, and the employee and status rows each
                    ' shift one step (about 30 pixels) lower.
                    lblTeam.Location = New Point(231, 135)
                    cboTeam.Location = New Point(311, 132)
                    lblEmployee.Location = New Point(231, 166)
                    cboEmployee.Location = New Point(311, 163)
                    lblStatus.Location = New Point(231, 196)
                    cboStatus.Location = New Point(311, 193)
                    btnShow.Location = New Point(548, 191)
                    ' The WHERE test on Team.empID discards rows where the left join found no
                    ' team. As a result, only active employees in teams whose empID is
                    ' ObjectForm.gl_EmpID are listed, plus '<<All>>'.
                    ls_SQL = "SELECT Employee.empID,empName " & _
                           " FROM (Employee " & _
                           " LEFT JOIN TeamEmployee ON Employee.empID = TeamEmployee.empID) " & _
                           " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                           " WHERE Team.empID = " & ObjectForm.gl_EmpID & "" & " AND empIsActive = " & _
                           ClsValueParser.BooleanValue(True) & "" & " UNION " & " SELECT '0','<<All>>'" & _
                           " FROM Employee"
                    'fill the cboEmployee
                    cboEmployee.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
                    cboEmployee.DisplayMember = "empName"
                    cboEmployee.ValueMember = "empID"
                    ' Lists the teams whose empID matches ObjectForm.gl_EmpID, plus an '<<All>>'
                    ' row with id '0'.
                    ls_SQL = "SELECT tID,tName FROM Team " _
                    & " WHERE empID = " & ObjectForm.gl_EmpID & " UNION " _
                    & " SELECT '0','<<All>>' FROM Team "
                    'fill the cboTeam
                    cboTeam.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
                    cboTeam.DisplayMember = "tName"
                    cboTeam.ValueMember = "tID"
                    If cboTeam.Items.Count > 0 Then cboTeam.SelectedIndex = 0
                ' Other modules hide the employee and team filters and keep the designer positions
                ' for status and Show.
                Case Else
                    lblEmployee.Visible = False
                    cboEmployee.Visible = False
                    lblTeam.Visible = False
                    cboTeam.Visible = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' To dispose the window data
    ''' </summary>
    Private Sub frmMyMIS_FormClosed(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' dispose the variable
            ObjectForm.ObjFrmMyMIS = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
