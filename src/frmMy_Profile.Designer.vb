<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMy_Profile
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.utpcGeneral = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblEmpMobileNo = New System.Windows.Forms.Label
        Me.lblEmpEmailID = New System.Windows.Forms.Label
        Me.lblEmpName = New System.Windows.Forms.Label
        Me.lblMobile = New System.Windows.Forms.Label
        Me.lblEmailID = New System.Windows.Forms.Label
        Me.lblEmp = New System.Windows.Forms.Label
        Me.utpcTeam = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lstTeamList = New System.Windows.Forms.ListBox
        Me.tsMyProfile = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.utcMyProfile = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblProDet = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblEmo = New System.Windows.Forms.Label
        Me.utpcGeneral.SuspendLayout()
        Me.utpcTeam.SuspendLayout()
        Me.tsMyProfile.SuspendLayout()
        CType(Me.utcMyProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcMyProfile.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpcGeneral
        '
        Me.utpcGeneral.Controls.Add(Me.lblEmpMobileNo)
        Me.utpcGeneral.Controls.Add(Me.lblEmpEmailID)
        Me.utpcGeneral.Controls.Add(Me.lblEmpName)
        Me.utpcGeneral.Controls.Add(Me.lblMobile)
        Me.utpcGeneral.Controls.Add(Me.lblEmailID)
        Me.utpcGeneral.Controls.Add(Me.lblEmp)
        Me.utpcGeneral.Location = New System.Drawing.Point(1, 22)
        Me.utpcGeneral.Name = "utpcGeneral"
        Me.utpcGeneral.Size = New System.Drawing.Size(366, 209)
        '
        'lblEmpMobileNo
        '
        Me.lblEmpMobileNo.AutoSize = True
        Me.lblEmpMobileNo.BackColor = System.Drawing.Color.Transparent
        Me.lblEmpMobileNo.Location = New System.Drawing.Point(95, 94)
        Me.lblEmpMobileNo.Name = "lblEmpMobileNo"
        Me.lblEmpMobileNo.Size = New System.Drawing.Size(0, 13)
        Me.lblEmpMobileNo.TabIndex = 9
        '
        'lblEmpEmailID
        '
        Me.lblEmpEmailID.AutoSize = True
        Me.lblEmpEmailID.BackColor = System.Drawing.Color.Transparent
        Me.lblEmpEmailID.Location = New System.Drawing.Point(95, 62)
        Me.lblEmpEmailID.Name = "lblEmpEmailID"
        Me.lblEmpEmailID.Size = New System.Drawing.Size(0, 13)
        Me.lblEmpEmailID.TabIndex = 8
        '
        'lblEmpName
        '
        Me.lblEmpName.AutoSize = True
        Me.lblEmpName.BackColor = System.Drawing.Color.Transparent
        Me.lblEmpName.Location = New System.Drawing.Point(95, 30)
        Me.lblEmpName.Name = "lblEmpName"
        Me.lblEmpName.Size = New System.Drawing.Size(0, 13)
        Me.lblEmpName.TabIndex = 7
        '
        'lblMobile
        '
        Me.lblMobile.AutoSize = True
        Me.lblMobile.BackColor = System.Drawing.Color.Transparent
        Me.lblMobile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobile.Location = New System.Drawing.Point(21, 94)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(57, 13)
        Me.lblMobile.TabIndex = 6
        Me.lblMobile.Text = "Mobile No."
        '
        'lblEmailID
        '
        Me.lblEmailID.AutoSize = True
        Me.lblEmailID.BackColor = System.Drawing.Color.Transparent
        Me.lblEmailID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailID.Location = New System.Drawing.Point(21, 62)
        Me.lblEmailID.Name = "lblEmailID"
        Me.lblEmailID.Size = New System.Drawing.Size(45, 13)
        Me.lblEmailID.TabIndex = 5
        Me.lblEmailID.Text = "Email ID"
        '
        'lblEmp
        '
        Me.lblEmp.AutoSize = True
        Me.lblEmp.BackColor = System.Drawing.Color.Transparent
        Me.lblEmp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmp.Location = New System.Drawing.Point(21, 30)
        Me.lblEmp.Name = "lblEmp"
        Me.lblEmp.Size = New System.Drawing.Size(53, 13)
        Me.lblEmp.TabIndex = 4
        Me.lblEmp.Text = "Employee"
        '
        'utpcTeam
        '
        Me.utpcTeam.Controls.Add(Me.lstTeamList)
        Me.utpcTeam.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcTeam.Name = "utpcTeam"
        Me.utpcTeam.Size = New System.Drawing.Size(366, 209)
        '
        'lstTeamList
        '
        Me.lstTeamList.BackColor = System.Drawing.Color.White
        Me.lstTeamList.FormattingEnabled = True
        Me.lstTeamList.Location = New System.Drawing.Point(20, 30)
        Me.lstTeamList.Name = "lstTeamList"
        Me.lstTeamList.Size = New System.Drawing.Size(290, 160)
        Me.lstTeamList.TabIndex = 1
        '
        'tsMyProfile
        '
        Me.tsMyProfile.BackColor = System.Drawing.Color.White
        Me.tsMyProfile.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMyProfile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose})
        Me.tsMyProfile.Location = New System.Drawing.Point(0, 0)
        Me.tsMyProfile.Name = "tsMyProfile"
        Me.tsMyProfile.Size = New System.Drawing.Size(368, 36)
        Me.tsMyProfile.TabIndex = 17
        Me.tsMyProfile.Text = "ToolStrip"
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Image = Global.EQMS.My.Resources.Resources.close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 33)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'utcMyProfile
        '
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(56, Byte), Integer))
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance13.BorderColor = System.Drawing.Color.White
        Appearance13.FontData.BoldAsString = "False"
        Appearance13.ForeColor = System.Drawing.Color.White
        Me.utcMyProfile.ActiveTabAppearance = Appearance13
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance14.FontData.BoldAsString = "False"
        Appearance14.FontData.SizeInPoints = 8.0!
        Appearance14.ForeColor = System.Drawing.Color.White
        Me.utcMyProfile.Appearance = Appearance14
        Appearance12.BackColor = System.Drawing.Color.White
        Me.utcMyProfile.ClientAreaAppearance = Appearance12
        Me.utcMyProfile.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcMyProfile.Controls.Add(Me.utpcGeneral)
        Me.utcMyProfile.Controls.Add(Me.utpcTeam)
        Appearance15.ForeColor = System.Drawing.Color.Gainsboro
        Me.utcMyProfile.HotTrackAppearance = Appearance15
        Me.utcMyProfile.Location = New System.Drawing.Point(0, 111)
        Me.utcMyProfile.Name = "utcMyProfile"
        Appearance16.FontData.BoldAsString = "False"
        Appearance16.ForeColor = System.Drawing.Color.Black
        Me.utcMyProfile.SelectedTabAppearance = Appearance16
        Me.utcMyProfile.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcMyProfile.Size = New System.Drawing.Size(368, 232)
        Me.utcMyProfile.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance17.BackColor = System.Drawing.Color.White
        Me.utcMyProfile.TabHeaderAreaAppearance = Appearance17
        Me.utcMyProfile.TabIndex = 18
        Me.utcMyProfile.TabPadding = New System.Drawing.Size(10, 2)
        UltraTab1.TabPage = Me.utpcGeneral
        UltraTab1.Text = "General"
        UltraTab2.TabPage = Me.utpcTeam
        UltraTab2.Text = "Team"
        Me.utcMyProfile.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(366, 209)
        '
        'ugbDetails
        '
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance18
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance19
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(368, 58)
        Me.ugbDetails.TabIndex = 666
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(59, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(99, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Profile"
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
        Me.lblEmo.Size = New System.Drawing.Size(54, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "My"
        '
        'frmMy_Profile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(368, 343)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.utcMyProfile)
        Me.Controls.Add(Me.tsMyProfile)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmMy_Profile"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "My Profile"
        Me.utpcGeneral.ResumeLayout(False)
        Me.utpcGeneral.PerformLayout()
        Me.utpcTeam.ResumeLayout(False)
        Me.tsMyProfile.ResumeLayout(False)
        Me.tsMyProfile.PerformLayout()
        CType(Me.utcMyProfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcMyProfile.ResumeLayout(False)
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMyProfile As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents utcMyProfile As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents utpcGeneral As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents utpcTeam As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents lblEmailID As System.Windows.Forms.Label
    Friend WithEvents lblEmp As System.Windows.Forms.Label
    Friend WithEvents lblEmpMobileNo As System.Windows.Forms.Label
    Friend WithEvents lblEmpEmailID As System.Windows.Forms.Label
    Friend WithEvents lblEmpName As System.Windows.Forms.Label
    Friend WithEvents lstTeamList As System.Windows.Forms.ListBox
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblEmo As System.Windows.Forms.Label
End Class
