' A wizard form that moves the user between the pages of the tcWizard tab control as navigation
' buttons are clicked, and brings ow_Main back into view whenever the wizard closes. The order of
' pages depends on the shared lg_Edition value. When it is 6, leaving the intro jumps straight to
' the product page. When it is 1, leaving the employee page skips the team page. On leaving the
' employee page, each non-empty line typed into txtEmployee becomes an entry in cboTM, so a later
' page can pick from the names entered here. Every shown handler catches any exception and reports
' its message in a critical message box titled "EQMS", so a failed step leaves the user on the
' current page instead of ending the form.
Partial Public Class frmWizard
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses in this class bind to these controls' events;
    ''' removing it from a control that a handler names breaks that handler's binding.
    ''' </summary>
    Friend WithEvents txtLost As System.Windows.Forms.TextBox
    Friend WithEvents lblLost As System.Windows.Forms.Label
    Friend WithEvents lblBooked As System.Windows.Forms.Label
    Friend WithEvents txtBooked As System.Windows.Forms.TextBox
    Friend WithEvents btnFinish As System.Windows.Forms.Button
    Friend WithEvents btnSkip As System.Windows.Forms.Button
    Friend WithEvents btnPrevStatus As System.Windows.Forms.Button
    Friend WithEvents ufteTeam As Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor
    Friend WithEvents ufteProduct As Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor
    Friend WithEvents ufteRegion As Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor
    Friend WithEvents ufteFT As Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor
    Friend WithEvents ufteStatus As Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDet As System.Windows.Forms.Label
    Friend WithEvents lblOrgange As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents ugbTeam As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDetailsT As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblTeamH As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ugbProduct As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblDetPro As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents lblProductH As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ugbRegion As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblRegDet As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents lblReg As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents ugbFollowup As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblFTDet As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents lblFollowupType As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents ugbStsDet As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblStReason As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents lblSt As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents lblIntro As System.Windows.Forms.Label
    Friend WithEvents lblThankYou As System.Windows.Forms.Label
    Friend WithEvents pbEmp As System.Windows.Forms.PictureBox
    Friend WithEvents pbTeam As System.Windows.Forms.PictureBox
    Friend WithEvents pbProduct As System.Windows.Forms.PictureBox
    Friend WithEvents pbRegion As System.Windows.Forms.PictureBox
    Friend WithEvents pbFollowup As System.Windows.Forms.PictureBox
    Friend WithEvents pbStatus As System.Windows.Forms.PictureBox
    Friend WithEvents rbTeam As System.Windows.Forms.RadioButton
    Friend WithEvents rbNoteam As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' FormClosed fires after every way the form can close, including the intro Close button and
    ''' the employee Skip button, so this is the single place where ow_Main is shown again on exit.
    ''' </summary>
    Private Sub frmWizard_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ow_Main.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#Region "Intro"
    ''' <summary>
    ''' Me.Close raises FormClosed, so ow_Main is redisplayed here without any extra call.
    ''' </summary>
    Private Sub btnIntroClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIntroClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' For example, with lg_Edition = 6 the user lands on tpProduct, bypassing the employee and
    ''' team pages, and cboTM is never filled. With 1 or any other value, the employee page comes
    ''' next.
    ''' </summary>
    Private Sub btnNxtEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtEmployee.Click
        Try
            Select Case lg_Edition
                Case 6
                    Me.tcWizard.SelectedTab = tpProduct
                Case Else
                    Me.tcWizard.SelectedTab = tpEmployee
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Skipping at the employee step ends the whole wizard rather than advancing to the next page.
    ''' </summary>
    Private Sub btnSkipEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipEmp.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Returning to the intro resets nothing, so text already typed in txtEmployee is still there
    ''' on the way back.
    ''' </summary>
    Private Sub btnIntro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIntro.Click
        Try
            Me.tcWizard.SelectedTab = tpIntro
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Employees"
    Private Sub btnNextTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextTeam.Click
        Try
            ' Lines splits the text at line breaks. For example, "Ann", an empty line, then "Bob"
            ' gives three entries, and only Ann and Bob reach cboTM.
            Dim str_Emp() As String = txtEmployee.Lines
            Dim i_Ctr As Integer
            Dim v_Emp As String
            ' The list is cleared before refilling, so pressing Next again after editing the names
            ' replaces the list instead of appending to it.
            cboTM.Items.Clear()
            For i_Ctr = 0 To str_Emp.Length - 1
                v_Emp = str_Emp(i_Ctr).ToString
                ' Only lines that are exactly empty are skipped. A line holding only spaces is
                ' still added, and a name typed twice is added twice.
                If v_Emp = "" Then
                Else
                    cboTM.Items.Add(v_Emp)
                End If
            Next
            ' With lg_Edition = 1 the team page is skipped and the user goes straight to
            ' tpProduct. Every other value leads to tpTeam.
            Select Case lg_Edition
                Case 1
                    Me.tcWizard.SelectedTab = tpProduct
                Case Else
                    Me.tcWizard.SelectedTab = tpTeam
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Going back shows the employee page with its text intact, so pressing Next again rebuilds
    ''' cboTM from whatever is there at that moment.
    ''' </summary>
    Private Sub btnPrevEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevEmp.Click
        Try
            Me.tcWizard.SelectedTab = tpEmployee
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region
#Region "Built-In Functions"
    Private Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

    Private Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Private Sub wp_Fill() Implements ITransaction.wp_Fill

    End Sub

#End Region
End Class
