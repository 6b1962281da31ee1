''' <summary>
''' Admin > Settings > Registered To (also frmAMCExpired's Contact us): to whom this copy is
''' registered and its licence as the program holds it (og_License), with the way to key
''' registration in frmLicence. The name and address typed here are the "Registered To" lines of
''' frmLicence's licence request. Callers use the Visual Basic default instance; ObjectForm's
''' ObjFrmRegister names the same class.
''' </summary>
Public Class frmRegister

    ''' <summary>
    ''' Fills the boxes from gs_CompanyName, gs_CompanyAddress and og_License. A licence with no
    ''' type shows "None".
    ''' </summary>
    Private Sub wp_ShowDetails()
        txtName.Text = gs_CompanyName
        txtAddress.Text = gs_CompanyAddress
        txtEdition.Text = Product_Edition & " " & Product_Version
        If og_License Is Nothing Then Exit Sub
        txtLicenseType.Text = IIf(og_License.LicenseType() = "", "None", og_License.LicenseType())
        txtExpiryDate.Text = Format(og_License.ExpiryDate, "dd/MMM/yyyy") & IIf(og_License.IsExpired(), " (Expired)", "")
        txtNoOfUsers.Text = CStr(og_License.NoOfUsers)
    End Sub

    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            wp_ShowDetails()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the name and address for the licence request and opens frmLicence (one instance,
    ''' beside this window).
    ''' </summary>
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Try
            gs_CompanyName = Trim(txtName.Text)
            gs_CompanyAddress = Trim(txtAddress.Text)
            If IsNothing(ObjectForm.ObjLicence) Then
                ObjectForm.ObjLicence = New frmLicence
                ObjectForm.ObjLicence.MdiParent = Me.MdiParent
                ObjectForm.ObjLicence.Show()
            Else
                ObjectForm.ObjLicence.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
