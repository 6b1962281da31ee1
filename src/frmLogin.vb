''' <summary>
''' Sign-in window, the program's first form. Load sets the edition from EQMS.ini and builds the
''' licence and main-window objects; OK checks the login against Employee and goes on
''' to the licence notice (modStart.wp_ShowStart); Cancel ends the program.
''' </summary>
Public Class frmLogin

    ''' <summary>
    ''' lg_Edition is set first, because gp_SetLicenseObject and wp_SetMDIEdition read it. The
    ''' admin form (wp_EditionINISettings) is left to the INI Settings menus, which make it only
    ''' while ObjFrmAdmin is Nothing.
    ''' </summary>
    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ObjectForm.ObjFrmLogin = Me
            lg_Edition = CInt(Val(wf_ReadINI_Edition()))
            gp_SetLicenseObject()
            wp_SetMDIEdition()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' An empty field, an unknown edition or a wrong login is refused with a message and the window
    ''' stays. After a sign-in the window closes; the notice or main window it opened keeps the
    ''' program running (ShutdownMode AfterAllFormsClose).
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If Trim(txtLoginID.Text) = "" Or txtPassword.Text = "" Then
                MsgBox("Enter the Login ID and the Password.", MsgBoxStyle.Exclamation, "EQMS")
                Exit Sub
            End If
            If ow_Main Is Nothing Or og_License Is Nothing Then
                MsgBox("The edition in EQMS.ini is not set.", MsgBoxStyle.Critical, "EQMS")
                Exit Sub
            End If
            If wf_SignIn(Trim(txtLoginID.Text), txtPassword.Text) = False Then
                MsgBox("Invalid Login ID or Password !!!", MsgBoxStyle.Critical, "EQMS")
                txtPassword.Clear()
                txtPassword.Focus()
                Exit Sub
            End If
            wp_SetProductGlobals()
            wp_LoadSettings()
            wp_ShowStart()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmLogin_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ObjectForm.ObjFrmLogin = Nothing
    End Sub
End Class
