' Shows the signed-in employee's profile. On load, wp_Fill reads the name, email and mobile number
' for ObjectForm.gl_EmpID into three labels, then fills a list with the teams that employee
' belongs to or leads. Each team name in the list gets its leader's name appended. Closing the
' form clears the shared ObjectForm.ObjFrmMyProfile reference, and errors are caught and shown in
' a message box.
Option Explicit On

Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win

Public Class frmMy_Profile
    Implements IMaster

    Private Sub wp_SetBackColor()
        Try
            ' The form and the tab strip take the same shared colour from BasCommon.gc_BackColor.
            Me.BackColor = BasCommon.gc_BackColor
            Me.tsMyProfile.BackColor = BasCommon.gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#Region "Implementations"

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function


    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub


    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim dtbResult As New DataTable
        Dim dtbTeams As New DataTable
        Try
            ' Only the first returned row is used; if no employee matches, the three labels keep
            ' whatever text they already had.
            Dim lstrSQLQuery As String = "SELECT empName,empEmail,empMobileNo FROM Employee WHERE empID = " & ObjectForm.gl_EmpID

            clsDataStore.Access.FillStatement(lstrSQLQuery, dtbResult)

            If dtbResult.Rows.Count > 0 Then
                ' Null columns become empty strings, since CStr on a DBNull value would throw and
                ' skip the remaining fields.
                If dtbResult.Rows(0).IsNull("empName") Then
                    Me.lblEmpName.Text = ""
                Else
                    Me.lblEmpName.Text = CStr(dtbResult.Rows(0).Item("empName"))
                End If

                If dtbResult.Rows(0).IsNull("empEmail") Then
                    Me.lblEmpEmailID.Text = ""
                Else
                    Me.lblEmpEmailID.Text = CStr(dtbResult.Rows(0).Item("empEmail"))
                End If

                If dtbResult.Rows(0).IsNull("empMobileNo") Then
                    Me.lblEmpMobileNo.Text = ""
                Else
                    Me.lblEmpMobileNo.Text = CStr(dtbResult.Rows(0).Item("empMobileNo"))
                End If

            End If

            ' The first half finds teams the employee is a member of through TeamEmployee, and the
            ' second finds teams whose own empID is the employee. UNION ALL keeps duplicates, so a
            ' team found by both halves appears twice. ORDER BY sorts the combined result.
            lstrSQLQuery = _
                "SELECT Team.tID,tName " & _
                " FROM Team LEFT JOIN TeamEmployee ON Team.tID = TeamEmployee.tID" & _
                " WHERE TeamEmployee.empID = " & ObjectForm.gl_EmpID & _
                " UNION ALL " & _
                " SELECT Team.tID,tName" & _
                " FROM Team " & _
                " WHERE empID = " & ObjectForm.gl_EmpID & _
                " ORDER BY tName"

            clsDataStore.Access.FillStatement(lstrSQLQuery, dtbTeams)

            Dim lstrLeaderName As String = ""
            Dim llngTeamID As Long

            For Each drTeam As DataRow In dtbTeams.Rows
                llngTeamID = CLng(drTeam.Item("tID"))

                ' Team.empID is read as the team leader; the LEFT JOIN still returns a row with a
                ' null name when no employee matches.
                lstrSQLQuery = "SELECT Employee.empName FROM Team " & _
                    " LEFT JOIN Employee ON Employee.empID = Team.empID" & _
                    " WHERE Team.tID = " & llngTeamID & ""

                ' A null leader becomes "", so a team named QA with no leader is shown as "QA ()".
                lstrLeaderName = CStr(IIf(IsDBNull(clsDataStore.Access.GetSingleValue(lstrSQLQuery)), "", clsDataStore.Access.GetSingleValue(lstrSQLQuery)))

                ' The suffix is written into the bound table itself, so "QA" led by Lee becomes
                ' "QA (Lee)" in the list.
                drTeam.Item("tName") = drTeam.Item("tName") & " (" & lstrLeaderName & ")"
            Next

            ' Binding happens after the loop so the list shows the suffixed names, and tID becomes
            ' each item's value.
            Me.lstTeamList.DataSource = dtbTeams
            Me.lstTeamList.DisplayMember = "tName"
            Me.lstTeamList.ValueMember = "tID"

            If Me.lstTeamList.Items.Count > 0 Then
                ' Binding selects the first item automatically, and -1 clears that selection.
                Me.lstTeamList.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

#End Region

#Region "Form Control Events"
    Private Sub frmMy_Profile_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' This stops the shared reference from pointing at a closed form.
            ObjectForm.ObjFrmMyProfile = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub frmMy_Profile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        ' The cursor is reset outside the Try, so it is restored even after an error has been
        ' shown.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region
End Class
