' Fills the employee picker for the chosen team and builds the three report trees ("My", "Team"
' and "Organization") in tvMIS. The employee list comes from a query chosen by cboTeam's selected
' value, plus an extra '0' / "<<All>>" row, and is bound to cboEmployee by empID and empName. Each
' tree builder adds one root node to tvMIS, so roots appear in the order the builders are called.
' Report leaves carry a tag made of a letter (M, T or O) and a digit, root nodes end in 0, and
' grouping nodes carry an empty tag. Every method shows any exception in a message box instead of
' rethrowing it.
Partial Public Class frmMyMIS
    Inherits System.Windows.Forms.Form
    Implements IMaster

    Private Sub wp_RetTeamEmployees()
        Dim ls_SQL As String = "", ll_TeamID As Long
        Try
            ' CLng of an empty selection (Nothing) gives 0, so no team selected is handled the
            ' same as the '0' / "<<All>>" row.
            ll_TeamID = CLng(cboTeam.SelectedValue)
            ' A real team ID lists that team's active members. For example, team 5 produces "WHERE
            ' tID = 5".
            If ll_TeamID <> 0 Then
                ls_SQL = "SELECT TeamEmployee.empID,Employee.empName " & _
                         " FROM TeamEmployee " & _
                         " LEFT JOIN Employee ON Employee.empID = TeamEmployee.empID" & _
                         " WHERE tID = " & ll_TeamID & "" & _
                         " AND empIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                         " UNION  SELECT '0','<<All>>' FROM Employee "
            Else
                ' With no specific team, the query lists active employees in every team whose
                ' Team.empID matches the logged-in user's gl_EmpID. These are the teams that user
                ' heads.
                ls_SQL = "SELECT Employee.empID,empName " & _
                         " FROM (Employee " & _
                         " LEFT JOIN TeamEmployee ON Employee.empID = TeamEmployee.empID) " & _
                         " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                         " WHERE Team.empID = " & ObjectForm.gl_EmpID & "" & _
                         " AND empIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                         " UNION  SELECT '0','<<All>>' FROM Employee"
            End If
            ' DataSource is set before DisplayMember and ValueMember. Binding therefore happens
            ' once on the new table, and SelectedValue then returns empID.
            cboEmployee.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboEmployee.DisplayMember = "empName"
            cboEmployee.ValueMember = "empID"
            ' The check avoids setting an index on an empty list. Index 0 is simply the first row
            ' the query returned.
            If cboEmployee.Items.Count > 0 Then
                cboEmployee.SelectedIndex = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub wp_SetBackColor()
        Try
            ' gc_BackColor is applied to both the form and the tsMIS strip so that they match.
            Me.BackColor = gc_BackColor
            tsMIS.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_FillMyTV()
        Dim tNode As TreeNode, tMyNode As TreeNode

        Try
            ' The root tag "M0" marks the whole "My MIS" branch. Its children's digits identify
            ' individual reports.
            tMyNode = tvMIS.Nodes.Add("MyMIS") : tMyNode.Text = "My MIS" : tMyNode.Tag = "M0"
            Dim tEnquiry, tfollowup, tAttchment As TreeNode
            ' Grouping nodes get an empty tag so they can be told apart from report leaves. Only
            ' leaves carry a letter and a digit.
            tEnquiry = tMyNode.Nodes.Add("Enquiry") : tEnquiry.Text = "Enquiry" : tEnquiry.Tag = ""
            tNode = tEnquiry.Nodes.Add("MySOE") : tNode.Text = "Source Wise" : tNode.Tag = "M1"
            tNode = tEnquiry.Nodes.Add("MyRWE") : tNode.Text = "Region Wise" : tNode.Tag = "M2"
            ' Tag digits do not follow display order. "Customer Type Wise" is shown third but
            ' tagged M9.
            tNode = tEnquiry.Nodes.Add("MyCTW") : tNode.Text = "Customer Type Wise" : tNode.Tag = "M9"
            tNode = tEnquiry.Nodes.Add("MyERCount") : tNode.Text = "Count" : tNode.Tag = "M3"
            tNode = tEnquiry.Nodes.Add("MyERValue") : tNode.Text = "Value" : tNode.Tag = "M4"
            tNode = tEnquiry.Nodes.Add("MyProWiseCount") : tNode.Text = "Product Wise (Count)" : tNode.Tag = "M7"
            tNode = tEnquiry.Nodes.Add("MyProWiseValue") : tNode.Text = "Product Wise (Value)" : tNode.Tag = "M8"
            tfollowup = tMyNode.Nodes.Add("Followup") : tfollowup.Text = "Followup" : tfollowup.Tag = ""
            tNode = tfollowup.Nodes.Add("MyFwpType") : tNode.Text = "Type Wise" : tNode.Tag = "M5"
            tAttchment = tMyNode.Nodes.Add("Attachment") : tAttchment.Text = "Attachment" : tAttchment.Tag = ""
            tNode = tAttchment.Nodes.Add("MyDocType") : tNode.Text = "Type Wise" : tNode.Tag = "M6"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_FillTeamTV()
        Dim tNode As TreeNode, ttTeamNode As TreeNode
        Try
            ' This mirrors wp_FillMyTV with the prefix T. Each leaf keeps the same digit as its
            ' "My" counterpart, so T3 and M3 are both "Count".
            ttTeamNode = tvMIS.Nodes.Add("TeamMIS") : ttTeamNode.Text = "Team MIS" : ttTeamNode.Tag = "T0"
            Dim tEnquiry, tfollowup, tAttchment As TreeNode
            tEnquiry = ttTeamNode.Nodes.Add("Enquiry") : tEnquiry.Text = "Enquiry" : tEnquiry.Tag = ""
            tNode = tEnquiry.Nodes.Add("TeamSOE") : tNode.Text = "Source Wise" : tNode.Tag = "T1"
            tNode = tEnquiry.Nodes.Add("TeamRWE") : tNode.Text = "Region Wise" : tNode.Tag = "T2"
            ' The key "MyCTW" is reused in all three trees, so keys are not unique. Only the tag
            ' (T9 here) separates this report from M9 and O9.
            tNode = tEnquiry.Nodes.Add("MyCTW") : tNode.Text = "Customer Type Wise" : tNode.Tag = "T9"
            tNode = tEnquiry.Nodes.Add("TeamERCount") : tNode.Text = "Count" : tNode.Tag = "T3"
            tNode = tEnquiry.Nodes.Add("TeamERValue") : tNode.Text = "Value" : tNode.Tag = "T4"
            tNode = tEnquiry.Nodes.Add("TeamProWiseCount") : tNode.Text = "Product Wise (Count)" : tNode.Tag = "T7"
            tNode = tEnquiry.Nodes.Add("TeamProWiseValue") : tNode.Text = "Product Wise (Value)" : tNode.Tag = "T8"
            tfollowup = ttTeamNode.Nodes.Add("Followup") : tfollowup.Text = "Followup" : tfollowup.Tag = ""
            tNode = tfollowup.Nodes.Add("TeamFwpType") : tNode.Text = "Type Wise" : tNode.Tag = "T5"
            tAttchment = ttTeamNode.Nodes.Add("Attachment") : tAttchment.Text = "Attachment" : tAttchment.Tag = ""
            tNode = tAttchment.Nodes.Add("TeamDocType") : tNode.Text = "Type Wise" : tNode.Tag = "T6"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_FillOrgTV()
        Dim tNode As TreeNode, tOrgNode As TreeNode
        Try
            ' This is the same layout again with the prefix O for organization-wide reports. The
            ' digit-to-report mapping matches the other two trees.
            tOrgNode = tvMIS.Nodes.Add("OrgMIS") : tOrgNode.Text = "Organization MIS" : tOrgNode.Tag = "O0"
            Dim tEnquiry, tfollowup, tAttchment As TreeNode
            tEnquiry = tOrgNode.Nodes.Add("Enquiry") : tEnquiry.Text = "Enquiry" : tEnquiry.Tag = ""
            tNode = tEnquiry.Nodes.Add("OrgSOE") : tNode.Text = "Source Wise" : tNode.Tag = "O1"
            tNode = tEnquiry.Nodes.Add("OrgRWE") : tNode.Text = "Region Wise" : tNode.Tag = "O2"
            tNode = tEnquiry.Nodes.Add("MyCTW") : tNode.Text = "Customer Type Wise" : tNode.Tag = "O9"
            tNode = tEnquiry.Nodes.Add("OrgERCount") : tNode.Text = "Count" : tNode.Tag = "O3"
            tNode = tEnquiry.Nodes.Add("OrgERValue") : tNode.Text = "Value" : tNode.Tag = "O4"
            tNode = tEnquiry.Nodes.Add("OrgProWiseCount") : tNode.Text = "Product Wise (Count)" : tNode.Tag = "O7"
            tNode = tEnquiry.Nodes.Add("OrgProWiseValue") : tNode.Text = "Product Wise (Value)" : tNode.Tag = "O8"
            tfollowup = tOrgNode.Nodes.Add("Followup") : tfollowup.Text = "Followup" : tfollowup.Tag = ""
            ' O5 is the organization follow-up report and O6 is the attachment report. They match
            ' M5/T5 and M6/T6.
            tNode = tfollowup.Nodes.Add("OrgFwpType") : tNode.Text = "Type Wise" : tNode.Tag = "O5"
            tAttchment = tOrgNode.Nodes.Add("Attachment") : tAttchment.Text = "Attachment" : tAttchment.Tag = ""
            tNode = tAttchment.Nodes.Add("OrgDocType") : tNode.Text = "Type Wise" : tNode.Tag = "O6"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
