<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangePassword
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtOldPwd = New System.Windows.Forms.TextBox
        Me.txtConfirmPwd = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNewPwd = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.tooltipChngPwd = New System.Windows.Forms.ToolTip(Me.components)
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblOrgange = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblEmo = New System.Windows.Forms.Label
        Me.btnPrev = New System.Windows.Forms.Button
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(9, 117)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Old Password *"
        '
        'txtOldPwd
        '
        Me.txtOldPwd.ForeColor = System.Drawing.Color.Black
        Me.txtOldPwd.Location = New System.Drawing.Point(112, 109)
        Me.txtOldPwd.MaxLength = 15
        Me.txtOldPwd.Name = "txtOldPwd"
        Me.txtOldPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtOldPwd.Size = New System.Drawing.Size(185, 21)
        Me.txtOldPwd.TabIndex = 1
        Me.tooltipChngPwd.SetToolTip(Me.txtOldPwd, "Enter Old Password")
        Me.txtOldPwd.UseSystemPasswordChar = True
        '
        'txtConfirmPwd
        '
        Me.txtConfirmPwd.ForeColor = System.Drawing.Color.Black
        Me.txtConfirmPwd.Location = New System.Drawing.Point(112, 182)
        Me.txtConfirmPwd.MaxLength = 15
        Me.txtConfirmPwd.Name = "txtConfirmPwd"
        Me.txtConfirmPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmPwd.Size = New System.Drawing.Size(185, 21)
        Me.txtConfirmPwd.TabIndex = 3
        Me.tooltipChngPwd.SetToolTip(Me.txtConfirmPwd, "Enter New Password again to Confirm")
        Me.txtConfirmPwd.UseSystemPasswordChar = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 185)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Confirm Password *"
        '
        'txtNewPwd
        '
        Me.txtNewPwd.ForeColor = System.Drawing.Color.Black
        Me.txtNewPwd.Location = New System.Drawing.Point(112, 145)
        Me.txtNewPwd.MaxLength = 15
        Me.txtNewPwd.Name = "txtNewPwd"
        Me.txtNewPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPwd.Size = New System.Drawing.Size(185, 21)
        Me.txtNewPwd.TabIndex = 2
        Me.tooltipChngPwd.SetToolTip(Me.txtNewPwd, "Enter New Password")
        Me.txtNewPwd.UseSystemPasswordChar = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(9, 153)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "New Password *"
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'TlStrip
        '
        Me.TlStrip.AutoSize = False
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.ToolStripSeparator1, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(336, 38)
        Me.TlStrip.TabIndex = 25
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(35, 35)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 38)
        Me.ToolStripSeparator1.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Image = My.Resources.Resources.close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 35)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tooltipChngPwd
        '
        Me.tooltipChngPwd.ForeColor = System.Drawing.Color.Black
        '
        'ugbDetails
        '
        Appearance72.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance72
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Office2003Ribbon
        Me.ugbDetails.Controls.Add(Me.Label4)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblOrgange)
        Me.ugbDetails.Controls.Add(Me.Label5)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance73.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance73
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftTop
        Me.ugbDetails.Location = New System.Drawing.Point(0, 38)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(336, 58)
        Me.ugbDetails.TabIndex = 667
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(757, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(133, 18)
        Me.Label4.TabIndex = 671
        Me.Label4.Text = "Sam Carter"
        Me.Label4.Visible = False
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(126, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(142, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Password"
        '
        'lblOrgange
        '
        Me.lblOrgange.AutoSize = True
        Me.lblOrgange.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrgange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblOrgange.Location = New System.Drawing.Point(281, 11)
        Me.lblOrgange.Name = "lblOrgange"
        Me.lblOrgange.Size = New System.Drawing.Size(0, 32)
        Me.lblOrgange.TabIndex = 669
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.Location = New System.Drawing.Point(811, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 18)
        Me.Label5.TabIndex = 663
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatAppearance.BorderSize = 0
        Me.btnNext.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Location = New System.Drawing.Point(950, 20)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(30, 26)
        Me.btnNext.TabIndex = 657
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Visible = False
        '
        'lblEmo
        '
        Me.lblEmo.AutoSize = True
        Me.lblEmo.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmo.ForeColor = System.Drawing.Color.Black
        Me.lblEmo.Location = New System.Drawing.Point(12, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(117, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Change"
        '
        'btnPrev
        '
        Me.btnPrev.BackColor = System.Drawing.Color.Transparent
        Me.btnPrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatAppearance.BorderSize = 0
        Me.btnPrev.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnPrev.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.Location = New System.Drawing.Point(776, 20)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(30, 26)
        Me.btnPrev.TabIndex = 658
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Visible = False
        '
        'frmChangePassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(336, 216)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.txtNewPwd)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtConfirmPwd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtOldPwd)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangePassword"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Password"
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtOldPwd As System.Windows.Forms.TextBox
    Friend WithEvents txtConfirmPwd As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNewPwd As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tooltipChngPwd As System.Windows.Forms.ToolTip
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblOrgange As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button

End Class
