<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegister
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.lblEdition = New System.Windows.Forms.Label()
        Me.txtEdition = New System.Windows.Forms.TextBox()
        Me.lblLicenseType = New System.Windows.Forms.Label()
        Me.txtLicenseType = New System.Windows.Forms.TextBox()
        Me.lblExpiryDate = New System.Windows.Forms.Label()
        Me.txtExpiryDate = New System.Windows.Forms.TextBox()
        Me.lblNoOfUsers = New System.Windows.Forms.Label()
        Me.txtNoOfUsers = New System.Windows.Forms.TextBox()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(16, 19)
        Me.lblName.Name = "lblName"
        Me.lblName.Text = "Registered To"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(120, 16)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(260, 20)
        Me.txtName.TabIndex = 0
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(16, 49)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Text = "Address"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(120, 46)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Multiline = True
        Me.txtAddress.Size = New System.Drawing.Size(260, 48)
        Me.txtAddress.TabIndex = 1
        '
        'lblEdition
        '
        Me.lblEdition.AutoSize = True
        Me.lblEdition.Location = New System.Drawing.Point(16, 107)
        Me.lblEdition.Name = "lblEdition"
        Me.lblEdition.Text = "Edition"
        '
        'txtEdition
        '
        Me.txtEdition.Location = New System.Drawing.Point(120, 104)
        Me.txtEdition.Name = "txtEdition"
        Me.txtEdition.ReadOnly = True
        Me.txtEdition.Size = New System.Drawing.Size(260, 20)
        Me.txtEdition.TabIndex = 2
        '
        'lblLicenseType
        '
        Me.lblLicenseType.AutoSize = True
        Me.lblLicenseType.Location = New System.Drawing.Point(16, 137)
        Me.lblLicenseType.Name = "lblLicenseType"
        Me.lblLicenseType.Text = "Licence Type"
        '
        'txtLicenseType
        '
        Me.txtLicenseType.Location = New System.Drawing.Point(120, 134)
        Me.txtLicenseType.Name = "txtLicenseType"
        Me.txtLicenseType.ReadOnly = True
        Me.txtLicenseType.Size = New System.Drawing.Size(260, 20)
        Me.txtLicenseType.TabIndex = 3
        '
        'lblExpiryDate
        '
        Me.lblExpiryDate.AutoSize = True
        Me.lblExpiryDate.Location = New System.Drawing.Point(16, 167)
        Me.lblExpiryDate.Name = "lblExpiryDate"
        Me.lblExpiryDate.Text = "Expiry Date"
        '
        'txtExpiryDate
        '
        Me.txtExpiryDate.Location = New System.Drawing.Point(120, 164)
        Me.txtExpiryDate.Name = "txtExpiryDate"
        Me.txtExpiryDate.ReadOnly = True
        Me.txtExpiryDate.Size = New System.Drawing.Size(260, 20)
        Me.txtExpiryDate.TabIndex = 4
        '
        'lblNoOfUsers
        '
        Me.lblNoOfUsers.AutoSize = True
        Me.lblNoOfUsers.Location = New System.Drawing.Point(16, 197)
        Me.lblNoOfUsers.Name = "lblNoOfUsers"
        Me.lblNoOfUsers.Text = "No. of Users"
        '
        'txtNoOfUsers
        '
        Me.txtNoOfUsers.Location = New System.Drawing.Point(120, 194)
        Me.txtNoOfUsers.Name = "txtNoOfUsers"
        Me.txtNoOfUsers.ReadOnly = True
        Me.txtNoOfUsers.Size = New System.Drawing.Size(260, 20)
        Me.txtNoOfUsers.TabIndex = 5
        '
        'btnRegister
        '
        Me.btnRegister.Location = New System.Drawing.Point(120, 230)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(150, 23)
        Me.btnRegister.TabIndex = 6
        Me.btnRegister.Text = "Register Licence Key..."
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(300, 230)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        '
        'frmRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 270)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.lblEdition)
        Me.Controls.Add(Me.txtEdition)
        Me.Controls.Add(Me.lblLicenseType)
        Me.Controls.Add(Me.txtLicenseType)
        Me.Controls.Add(Me.lblExpiryDate)
        Me.Controls.Add(Me.txtExpiryDate)
        Me.Controls.Add(Me.lblNoOfUsers)
        Me.Controls.Add(Me.txtNoOfUsers)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmRegister"
        Me.Text = "Registered To"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblEdition As System.Windows.Forms.Label
    Friend WithEvents txtEdition As System.Windows.Forms.TextBox
    Friend WithEvents lblLicenseType As System.Windows.Forms.Label
    Friend WithEvents txtLicenseType As System.Windows.Forms.TextBox
    Friend WithEvents lblExpiryDate As System.Windows.Forms.Label
    Friend WithEvents txtExpiryDate As System.Windows.Forms.TextBox
    Friend WithEvents lblNoOfUsers As System.Windows.Forms.Label
    Friend WithEvents txtNoOfUsers As System.Windows.Forms.TextBox
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
