' Gives the wizard's navigation buttons a hover look and handles two inputs on the wizard pages.
' The Previous, Next and Skip buttons show a magenta image while the pointer rests on them and go
' back to a gray image when it leaves. The Finish button switches between a magenta image and a
' green one. When focus leaves the employee box, the typed lines plus the active employees in the
' database are checked against the licensed user limit, and the user may accept a trimmed list.
' Two radio buttons enable or disable the team name box and the team combo together, and every
' handler shows any exception in a critical message box titled EQMS instead of letting it leave
' the event.
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Office.Interop

Partial Public Class frmWizard
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Enter & Exit"
    ''' <summary>
    ''' Resets btnPrevEmp to the gray previous image whenever the pointer leaves it, so the button
    ''' ends in its resting look after any hover image set elsewhere.
    ''' </summary>
    Private Sub btnPrevEmp_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevEmp.MouseLeave
        Try
            ' The same previous_gray resource name is used by every Previous button in this file,
            ' so changing that resource changes the resting look of all of them.
            btnPrevEmp.BackgroundImage = My.Resources.previous_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' MouseHover fires only after the pointer has rested on the control for the system hover
    ''' delay, not when it enters, so the magenta image appears with a short lag; the matching
    ''' MouseLeave handler restores the gray one.
    ''' </summary>
    Private Sub btnNxtProduct_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtProduct.MouseHover
        Try
            btnNxtProduct.BackgroundImage = My.Resources.next_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Next buttons pair next_magenta with next_gray, the same pair used for the Region, Followup,
    ''' Status and Finish steps below, so the Next buttons keep one look.
    ''' </summary>
    Private Sub btnNxtProduct_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtProduct.MouseLeave
        Try
            btnNxtProduct.BackgroundImage = My.Resources.next_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Skip buttons use skip_magenta while hovered and skip_gray at rest, the same pair for the
    ''' Product, Region, FT, Status and plain Skip buttons.
    ''' </summary>
    Private Sub btnSkipProduct_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipProduct.MouseHover
        Try
            btnSkipProduct.BackgroundImage = My.Resources.skip_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnSkipProduct_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipProduct.MouseLeave
        Try
            btnSkipProduct.BackgroundImage = My.Resources.skip_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Previous buttons follow the same hover pattern with previous_magenta and previous_gray.
    ''' </summary>
    Private Sub btnPrevTeam_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevTeam.MouseHover
        Try
            btnPrevTeam.BackgroundImage = My.Resources.previous_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' If the pointer leaves before the hover delay ends, the hover handler never ran and this just
    ''' sets the gray image again.
    ''' </summary>
    Private Sub btnPrevTeam_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevTeam.MouseLeave
        Try
            btnPrevTeam.BackgroundImage = My.Resources.previous_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' The hover and leave handlers for each button must name the same control in their Handles
    ''' clause, or a button can be left showing its magenta image.
    ''' </summary>
    Private Sub btnNxtRegion_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtRegion.MouseHover
        Try
            btnNxtRegion.BackgroundImage = My.Resources.next_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnNxtRegion_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtRegion.MouseLeave
        Try
            btnNxtRegion.BackgroundImage = My.Resources.next_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnSkipRegion_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipRegion.MouseHover
        Try
            btnSkipRegion.BackgroundImage = My.Resources.skip_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnSkipRegion_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipRegion.MouseLeave
        Try
            btnSkipRegion.BackgroundImage = My.Resources.skip_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Same Previous pattern for the product step; the resource names must match the pair used by
    ''' the other Previous buttons to keep the look uniform.
    ''' </summary>
    Private Sub btnPrevProduct_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevProduct.MouseHover
        Try
            btnPrevProduct.BackgroundImage = My.Resources.previous_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnPrevProduct_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevProduct.MouseLeave
        Try
            btnPrevProduct.BackgroundImage = My.Resources.previous_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' btnNxtFollwup is wired under that exact control name, so renaming the control means updating
    ''' both Handles clauses.
    ''' </summary>
    Private Sub btnNxtFollwup_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtFollwup.MouseHover
        Try
            btnNxtFollwup.BackgroundImage = My.Resources.next_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnNxtFollwup_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtFollwup.MouseLeave
        Try
            btnNxtFollwup.BackgroundImage = My.Resources.next_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Skip button for the FT step, using the shared skip image pair.
    ''' </summary>
    Private Sub btnSkipFT_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipFT.MouseHover
        Try
            btnSkipFT.BackgroundImage = My.Resources.skip_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnSkipFT_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipFT.MouseLeave
        Try
            btnSkipFT.BackgroundImage = My.Resources.skip_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnPrevRegion_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevRegion.MouseHover
        Try
            btnPrevRegion.BackgroundImage = My.Resources.previous_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnPrevRegion_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevRegion.MouseLeave
        Try
            btnPrevRegion.BackgroundImage = My.Resources.previous_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Next button for the status step, using the shared next image pair.
    ''' </summary>
    Private Sub btnNxtStatus_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtStatus.MouseHover
        Try
            btnNxtStatus.BackgroundImage = My.Resources.next_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnNxtStatus_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtStatus.MouseLeave
        Try
            btnNxtStatus.BackgroundImage = My.Resources.next_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnSkipStatus_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipStatus.MouseHover
        Try
            btnSkipStatus.BackgroundImage = My.Resources.skip_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnSkipStatus_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipStatus.MouseLeave
        Try
            btnSkipStatus.BackgroundImage = My.Resources.skip_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnPrevFT_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevFT.MouseHover
        Try
            btnPrevFT.BackgroundImage = My.Resources.previous_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnPrevFT_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevFT.MouseLeave
        Try
            btnPrevFT.BackgroundImage = My.Resources.previous_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' btnNxtFinish is a Next button, so it uses the next images, unlike btnFinish further down.
    ''' </summary>
    Private Sub btnNxtFinish_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtFinish.MouseHover
        Try
            btnNxtFinish.BackgroundImage = My.Resources.next_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnNxtFinish_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtFinish.MouseLeave
        Try
            btnNxtFinish.BackgroundImage = My.Resources.next_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnSkip_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkip.MouseHover
        Try
            btnSkip.BackgroundImage = My.Resources.skip_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnSkip_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkip.MouseLeave
        Try
            btnSkip.BackgroundImage = My.Resources.skip_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Previous button for the status step; like the others, each event only swaps the background
    ''' image and changes no wizard state.
    ''' </summary>
    Private Sub btnPrevStatus_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevStatus.MouseHover
        Try
            btnPrevStatus.BackgroundImage = My.Resources.previous_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnPrevStatus_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevStatus.MouseLeave
        Try
            btnPrevStatus.BackgroundImage = My.Resources.previous_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' btnFinish is the only button here with its own pair: finish_magenta_wizard on hover and
    ''' finish_green_wizard at rest, so its resting colour is green rather than gray.
    ''' </summary>
    Private Sub btnFinish_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.MouseHover
        Try
            btnFinish.BackgroundImage = My.Resources.finish_magenta_wizard
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnFinish_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.MouseLeave
        Try
            btnFinish.BackgroundImage = My.Resources.finish_green_wizard
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Runs when focus leaves the multi-line employee box and compares the users that would exist
    ''' after adding the typed names with the licensed limit in og_License.NoOfUsers.
    ''' </summary>
    Private Sub txtEmployee_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmployee.Leave
        Try
            ' When lg_LicenseType is 0 no limit check runs and any number of lines is accepted.
            If lg_LicenseType = 0 Then Exit Sub

            Dim lsLines() As String
            ' Each line of the box counts as one prospective user, blank lines included.
            lsLines = txtEmployee.Lines
            Dim lsSQL As String
            ' Counts employees already stored as active; the literal compared with empIsActive
            ' comes from ClsValueParser.BooleanValue(True).
            lsSQL = "SELECT COUNT(empID) FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True)
            Dim lnCount As Long = clsDataStore.Access.GetSingleValue(lsSQL)
            ' Example: 5 typed lines and 8 active employees give lnSumUser 13; with NoOfUsers 10,
            ' lnDifference is 3.
            Dim lnSumUser As Long = lsLines.Length + lnCount
            Dim lnDifference As Long = lnSumUser - og_License.NoOfUsers

            ' A total equal to NoOfUsers passes silently; only a strictly larger total prompts.
            If lnSumUser > og_License.NoOfUsers Then
                Dim lnOption As Long = MsgBox("Your no. of Licensed user(s) have exceeded the max limit of " & og_License.NoOfUsers & " user(s)" _
                                           & vbCrLf & "Do you wish to Continue?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "EQMS")
                ' Answering No leaves the typed text as it is and the method ends; Yes trims the
                ' list.
                If lnOption = MsgBoxResult.Yes Then
                    ' Continuing the example, the array is declared with upper bound 5 - 3 = 2,
                    ' and Array.Copy then takes the first 2 typed lines, so the last 3 are removed
                    ' from the box.
                    Dim allLines(txtEmployee.Lines.Length - lnDifference) As String
                    ' If the active employees alone already exceed the limit, the length goes
                    ' negative: 2 lines, 12 active and a limit of 10 give a difference of 4 and a
                    ' length of -2, so the declaration or the copy throws and the Catch shows the
                    ' message without changing the box.
                    Array.Copy(txtEmployee.Lines, allLines, txtEmployee.Lines.Length - lnDifference)
                    ' Assigning Lines replaces the whole text of the box with the kept lines.
                    txtEmployee.Lines = allLines
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ' Failures from the count query also land here, and because the Lines assignment is
            ' the last step, the box keeps its text.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' rbTeam_CheckedChanged below applies the opposite test, so when one button is checked and the
    ''' other cleared, both handlers leave txtTeam and cboTM in the same state.
    ''' </summary>
    Private Sub rbNoteam_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNoteam.CheckedChanged
        Try
            ' Choosing no team disables both the team text box and the team combo, so neither can
            ' be edited while that option is set.
            If rbNoteam.Checked = True Then
                txtTeam.Enabled = False
                cboTM.Enabled = False
            Else
                txtTeam.Enabled = True
                cboTM.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of rbNoteam_CheckedChanged: a checked team option enables both team controls, and an
    ''' unchecked one disables them.
    ''' </summary>
    Private Sub rbTeam_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTeam.CheckedChanged
        Try
            If rbTeam.Checked = True Then
                txtTeam.Enabled = True
                cboTM.Enabled = True
                ' Only this handler moves focus, putting the caret in txtTeam so the team name can
                ' be typed right after choosing the option.
                txtTeam.Focus()
            Else
                ' Reached when rbTeam is cleared, which keeps the team controls disabled even if
                ' rbNoteam's handler has not run yet.
                txtTeam.Enabled = False
                cboTM.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub
End Class
