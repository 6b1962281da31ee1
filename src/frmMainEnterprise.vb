' Main MDI window that sets up menus, timers and the session when it loads, then opens child
' windows from its menu items. The load handler reads shared globals (gl_EmpID, lg_Edition,
' lg_LicenseType, gs_SessionID) to decide which menu items are visible and whether a session ID is
' fetched and stored. Each menu handler keeps at most one instance of its child form in a shared
' ObjFrm variable and reuses it on later clicks. Closing the window and the Exit menu item both
' end in wp_Exit, and every handler reports exceptions in an "EQMS" message box instead of letting
' them escape.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Partial Public Class frmMainEnterprise
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An employee ID of -1 is handled as a separate mode here: it skips the rights check and the
    ''' logout timer, and it gets the database maintenance menu items instead of Zap.
    ''' </summary>
    Private Sub frmMainEnterprise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            tmrReminder.Enabled = True

            ' The logout timer is switched on first and turned off again below for ID -1, so every
            ' other login keeps it running.
            tmrlogout.Enabled = True

            If gl_EmpID <> -1 Then
                ' wp_CheckViewRights runs only for a real employee ID, so menu visibility under ID
                ' -1 comes only from the settings in this method.
                wp_CheckViewRights()
            Else
                tmrlogout.Enabled = False
            End If


            If gl_EmpID = -1 Then
                tsmZap.Visible = False
                tsmUpgradeDatabase.Visible = True
                tsmCurrentDataVersion.Visible = True
                tsmiSysAdmin.Visible = True
            End If


            ' The title has the form "name - version edition [employee]", for example "App - 1.0
            ' Enterprise [Jane]".
            Me.Text = Product_Name & " - " & Product_Version & " " & Product_Edition & " [" & gl_EmployeeName & "]"
            ' The dashboard item is hidden for every edition and login.
            tsmDashBoard.Visible = False
            ' The Data menu appears only when both tests pass: with lg_Edition 4 and
            ' lg_LicenseType 2 it is shown, while lg_Edition 4 with lg_LicenseType 3 hides it.
            ' Even when it is shown, its Restore entry stays hidden.
            If lg_Edition = 4 And lg_LicenseType <> 3 Then
                tsmData.Visible = True
                tsmRestore.Visible = False

            Else
                tsmData.Visible = False


            End If

            ' Edition 6 and employee ID -1 fall through empty branches, so neither gets a session
            ' ID. Only other logins reach the session step below.
            If lg_Edition = 6 Then

            ElseIf gl_EmpID = -1 Then

            Else
                ' A session ID is fetched only while gs_SessionID is still empty, so reloading the
                ' form keeps the existing one. It must be assigned before wp_updatesessionID,
                ' which takes no argument and can only see the global.
                If gs_SessionID = "" Then
                    gs_SessionID = og_License.GetSessionID()
                    wp_updatesessionID()
                End If
            End If


        Catch ex As Exception
            ' Any exception skips the remaining setup steps, so the menus and session may be left
            ' partly configured.
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Both closing the form and the Exit menu item run through wp_Exit.
    ''' </summary>
    Private Sub frmMainEnterprise_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            wp_Exit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub tsmSelfEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSelfEnquiry.Click
        Try
            ' Single-instance pattern: the first click creates the child form, parents it to this
            ' window and shows it. Later clicks only focus and maximize the stored instance.
            If IsNothing(ObjFrmSelfEnquiry) Then

                ObjFrmSelfEnquiry = New frmSelfEnquiry
                ObjFrmSelfEnquiry.MdiParent = Me
                ObjFrmSelfEnquiry.Show()
            Else
                ObjFrmSelfEnquiry.Focus()
                ObjFrmSelfEnquiry.WindowState = FormWindowState.Maximized
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub tsmPromotionCampaign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmPromotionCampaign.Click
        Try
            If IsNothing(ObjFrmPromotion) Then

                ObjFrmPromotion = New frmPromotion
                ObjFrmPromotion.MdiParent = Me
                ObjFrmPromotion.Show()
            Else
                ObjFrmPromotion.Focus()
                ObjFrmPromotion.WindowState = FormWindowState.Maximized
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmExit.Click
        Try
            wp_Exit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub


    Private Sub tsmQuotation_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmQuotation1.Click
    End Sub

    Private Sub tsmColdCall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmColdCall.Click
        Try

            If IsNothing(ObjFrmColdCallFollowUp) Then

                ObjFrmColdCallFollowUp = New frmColdCallFollowUp
                ObjFrmColdCallFollowUp.MdiParent = Me
                ObjFrmColdCallFollowUp.Show()
            Else
                ObjFrmColdCallFollowUp.Focus()
                ObjFrmColdCallFollowUp.WindowState = FormWindowState.Maximized
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub tsmZap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmZap.Click
        Try
            ' The default button is No, so pressing Enter does not start the deletion. wp_Zap runs
            ' only on an explicit Yes.
            If MessageBox.Show("Warning !!! This operation will delete all the data." & vbCrLf & "Are you sure you want to delete the data ?", "Zap Database", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                wp_Zap()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub tsmMyTeamEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMyTeamEnquiry.Click
        Try

            If IsNothing(ObjFrmMyTeam) Then

                ObjFrmMyTeam = New frmMyTeam
                ObjFrmMyTeam.MdiParent = Me
                ObjFrmMyTeam.Show()
            Else
                ObjFrmMyTeam.Focus()
                ObjFrmMyTeam.WindowState = FormWindowState.Maximized
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub mnuMyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMyReport.Click

        Try

            If IsNothing(ObjFrmMyTeamReports) Then

                ObjFrmMyTeamReports = New frmMyTeamReports
                ObjFrmMyTeamReports.MdiParent = Me
                ObjFrmMyTeamReports.Show()
            Else
                ObjFrmMyTeamReports.Focus()
                ObjFrmMyTeamReports.WindowState = FormWindowState.Maximized
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try

    End Sub

    Private Sub ProfileRightsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmProfileRights.Click
        Try
            If IsNothing(ObjFrmProfileRights) Then

                ObjFrmProfileRights = New frmProfileRights
                ObjFrmProfileRights.MdiParent = Me
                ObjFrmProfileRights.Show()
            Else
                ObjFrmProfileRights.Focus()
                ObjFrmProfileRights.WindowState = FormWindowState.Maximized
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub tsmAdhocTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAdhocTeam.Click
        Try
            If IsNothing(ObjFrmAdhocTeamEnquiry) Then

                ObjFrmAdhocTeamEnquiry = New frmAdhocTeamEnquiry
                ObjFrmAdhocTeamEnquiry.MdiParent = Me
                ObjFrmAdhocTeamEnquiry.Show()
            Else
                ObjFrmAdhocTeamEnquiry.Focus()
                ObjFrmAdhocTeamEnquiry.WindowState = FormWindowState.Maximized
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub tsmRegisterTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRegisterTo.Click
        Try
            ' Uses the My.Forms default instance and parents it to ow_Main rather than Me, and it
            ' always calls Show instead of reusing a stored instance like the other handlers.
            My.Forms.frmRegister.MdiParent = ow_Main
            My.Forms.frmRegister.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

End Class
