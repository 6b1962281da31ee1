<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWizard
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWizard))
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.tcWizard = New System.Windows.Forms.TabControl
        Me.tpIntro = New System.Windows.Forms.TabPage
        Me.lblIntro = New System.Windows.Forms.Label
        Me.btnIntroClose = New System.Windows.Forms.Button
        Me.btnNxtEmployee = New System.Windows.Forms.Button
        Me.tpEmployee = New System.Windows.Forms.TabPage
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.pbEmp = New System.Windows.Forms.PictureBox
        Me.lblDet = New System.Windows.Forms.Label
        Me.lblOrgange = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblEmo = New System.Windows.Forms.Label
        Me.btnPrev = New System.Windows.Forms.Button
        Me.btnNextTeam = New System.Windows.Forms.Button
        Me.btnIntro = New System.Windows.Forms.Button
        Me.btnSkipEmp = New System.Windows.Forms.Button
        Me.ufteEmp = New Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor
        Me.lblEmployee = New System.Windows.Forms.Label
        Me.txtEmployee = New System.Windows.Forms.TextBox
        Me.tpTeam = New System.Windows.Forms.TabPage
        Me.rbTeam = New System.Windows.Forms.RadioButton
        Me.rbNoteam = New System.Windows.Forms.RadioButton
        Me.ugbTeam = New Infragistics.Win.Misc.UltraGroupBox
        Me.pbTeam = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblDetailsT = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.lblTeamH = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.ufteTeam = New Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor
        Me.lblOwner = New System.Windows.Forms.Label
        Me.lblTeam = New System.Windows.Forms.Label
        Me.cboTM = New System.Windows.Forms.ComboBox
        Me.txtTeam = New System.Windows.Forms.TextBox
        Me.btnNxtProduct = New System.Windows.Forms.Button
        Me.btnPrevEmp = New System.Windows.Forms.Button
        Me.btnSkipTeam = New System.Windows.Forms.Button
        Me.tpProduct = New System.Windows.Forms.TabPage
        Me.ugbProduct = New Infragistics.Win.Misc.UltraGroupBox
        Me.pbProduct = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblDetPro = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.lblProductH = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.ufteProduct = New Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor
        Me.lblProduct = New System.Windows.Forms.Label
        Me.txtProduct = New System.Windows.Forms.TextBox
        Me.btnNxtRegion = New System.Windows.Forms.Button
        Me.btnPrevTeam = New System.Windows.Forms.Button
        Me.btnSkipProduct = New System.Windows.Forms.Button
        Me.tpRegion = New System.Windows.Forms.TabPage
        Me.ugbRegion = New Infragistics.Win.Misc.UltraGroupBox
        Me.pbRegion = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblRegDet = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.lblReg = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.ufteRegion = New Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor
        Me.lblRegion = New System.Windows.Forms.Label
        Me.txtRegion = New System.Windows.Forms.TextBox
        Me.btnNxtFollwup = New System.Windows.Forms.Button
        Me.btnPrevProduct = New System.Windows.Forms.Button
        Me.btnSkipRegion = New System.Windows.Forms.Button
        Me.tpFollowup = New System.Windows.Forms.TabPage
        Me.ugbFollowup = New Infragistics.Win.Misc.UltraGroupBox
        Me.pbFollowup = New System.Windows.Forms.PictureBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblFTDet = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Button7 = New System.Windows.Forms.Button
        Me.lblFollowupType = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.ufteFT = New Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor
        Me.lblFollouwpType = New System.Windows.Forms.Label
        Me.txtFollowupType = New System.Windows.Forms.TextBox
        Me.btnNxtStatus = New System.Windows.Forms.Button
        Me.btnPrevRegion = New System.Windows.Forms.Button
        Me.btnSkipFT = New System.Windows.Forms.Button
        Me.tpStatus = New System.Windows.Forms.TabPage
        Me.ugbStsDet = New Infragistics.Win.Misc.UltraGroupBox
        Me.pbStatus = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblStReason = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.lblSt = New System.Windows.Forms.Label
        Me.Button10 = New System.Windows.Forms.Button
        Me.ufteStatus = New Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor
        Me.txtCancel = New System.Windows.Forms.TextBox
        Me.lblCancel = New System.Windows.Forms.Label
        Me.txtLost = New System.Windows.Forms.TextBox
        Me.lblLost = New System.Windows.Forms.Label
        Me.lblBooked = New System.Windows.Forms.Label
        Me.txtBooked = New System.Windows.Forms.TextBox
        Me.btnNxtFinish = New System.Windows.Forms.Button
        Me.btnPrevFT = New System.Windows.Forms.Button
        Me.btnSkipStatus = New System.Windows.Forms.Button
        Me.tpFinish = New System.Windows.Forms.TabPage
        Me.lblThankYou = New System.Windows.Forms.Label
        Me.btnPrevStatus = New System.Windows.Forms.Button
        Me.btnFinish = New System.Windows.Forms.Button
        Me.btnSkip = New System.Windows.Forms.Button
        Me.ttWizard = New System.Windows.Forms.ToolTip(Me.components)
        Me.tcWizard.SuspendLayout()
        Me.tpIntro.SuspendLayout()
        Me.tpEmployee.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.pbEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpTeam.SuspendLayout()
        CType(Me.ugbTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbTeam.SuspendLayout()
        CType(Me.pbTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpProduct.SuspendLayout()
        CType(Me.ugbProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbProduct.SuspendLayout()
        CType(Me.pbProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpRegion.SuspendLayout()
        CType(Me.ugbRegion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbRegion.SuspendLayout()
        CType(Me.pbRegion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpFollowup.SuspendLayout()
        CType(Me.ugbFollowup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbFollowup.SuspendLayout()
        CType(Me.pbFollowup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpStatus.SuspendLayout()
        CType(Me.ugbStsDet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbStsDet.SuspendLayout()
        CType(Me.pbStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpFinish.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcWizard
        '
        Me.tcWizard.Controls.Add(Me.tpIntro)
        Me.tcWizard.Controls.Add(Me.tpEmployee)
        Me.tcWizard.Controls.Add(Me.tpTeam)
        Me.tcWizard.Controls.Add(Me.tpProduct)
        Me.tcWizard.Controls.Add(Me.tpRegion)
        Me.tcWizard.Controls.Add(Me.tpFollowup)
        Me.tcWizard.Controls.Add(Me.tpStatus)
        Me.tcWizard.Controls.Add(Me.tpFinish)
        Me.tcWizard.Location = New System.Drawing.Point(-5, -21)
        Me.tcWizard.Name = "tcWizard"
        Me.tcWizard.SelectedIndex = 0
        Me.tcWizard.Size = New System.Drawing.Size(699, 618)
        Me.tcWizard.TabIndex = 0
        '
        'tpIntro
        '
        Me.tpIntro.BackgroundImage = My.Resources.Resources.wizard_main
        Me.tpIntro.Controls.Add(Me.lblIntro)
        Me.tpIntro.Controls.Add(Me.btnIntroClose)
        Me.tpIntro.Controls.Add(Me.btnNxtEmployee)
        Me.tpIntro.Location = New System.Drawing.Point(4, 22)
        Me.tpIntro.Name = "tpIntro"
        Me.tpIntro.Padding = New System.Windows.Forms.Padding(3)
        Me.tpIntro.Size = New System.Drawing.Size(691, 592)
        Me.tpIntro.TabIndex = 0
        Me.tpIntro.Text = "Introduction"
        Me.tpIntro.UseVisualStyleBackColor = True
        '
        'lblIntro
        '
        Me.lblIntro.AutoSize = True
        Me.lblIntro.BackColor = System.Drawing.Color.Transparent
        Me.lblIntro.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntro.Location = New System.Drawing.Point(124, 420)
        Me.lblIntro.Name = "lblIntro"
        Me.lblIntro.Size = New System.Drawing.Size(482, 32)
        Me.lblIntro.TabIndex = 29
        Me.lblIntro.Text = "This wizard will help you create basic master data for your organization" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "We strongl" & _
            "y recommend you to follow each step carefully."
        Me.lblIntro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnIntroClose
        '
        Me.btnIntroClose.BackColor = System.Drawing.Color.Transparent
        Me.btnIntroClose.BackgroundImage = My.Resources.Resources.skip_gray
        Me.btnIntroClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIntroClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnIntroClose.FlatAppearance.BorderSize = 0
        Me.btnIntroClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnIntroClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnIntroClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIntroClose.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIntroClose.Location = New System.Drawing.Point(-5, 520)
        Me.btnIntroClose.Name = "btnIntroClose"
        Me.btnIntroClose.Size = New System.Drawing.Size(102, 30)
        Me.btnIntroClose.TabIndex = 28
        Me.btnIntroClose.Text = "Skip"
        Me.btnIntroClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnIntroClose, "Skip Wizard")
        Me.btnIntroClose.UseVisualStyleBackColor = False
        '
        'btnNxtEmployee
        '
        Me.btnNxtEmployee.BackColor = System.Drawing.Color.Transparent
        Me.btnNxtEmployee.BackgroundImage = My.Resources.Resources.next_gray
        Me.btnNxtEmployee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNxtEmployee.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNxtEmployee.FlatAppearance.BorderSize = 0
        Me.btnNxtEmployee.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNxtEmployee.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNxtEmployee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNxtEmployee.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNxtEmployee.Location = New System.Drawing.Point(584, 520)
        Me.btnNxtEmployee.Name = "btnNxtEmployee"
        Me.btnNxtEmployee.Size = New System.Drawing.Size(97, 30)
        Me.btnNxtEmployee.TabIndex = 27
        Me.btnNxtEmployee.Text = "Next"
        Me.btnNxtEmployee.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnNxtEmployee, "Next")
        Me.btnNxtEmployee.UseVisualStyleBackColor = False
        '
        'tpEmployee
        '
        Me.tpEmployee.BackColor = System.Drawing.Color.White
        Me.tpEmployee.Controls.Add(Me.ugbDetails)
        Me.tpEmployee.Controls.Add(Me.btnNextTeam)
        Me.tpEmployee.Controls.Add(Me.btnIntro)
        Me.tpEmployee.Controls.Add(Me.btnSkipEmp)
        Me.tpEmployee.Controls.Add(Me.ufteEmp)
        Me.tpEmployee.Controls.Add(Me.lblEmployee)
        Me.tpEmployee.Controls.Add(Me.txtEmployee)
        Me.tpEmployee.Location = New System.Drawing.Point(4, 22)
        Me.tpEmployee.Name = "tpEmployee"
        Me.tpEmployee.Padding = New System.Windows.Forms.Padding(3)
        Me.tpEmployee.Size = New System.Drawing.Size(691, 592)
        Me.tpEmployee.TabIndex = 1
        Me.tpEmployee.Text = "Employee"
        '
        'ugbDetails
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance1
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.pbEmp)
        Me.ugbDetails.Controls.Add(Me.lblDet)
        Me.ugbDetails.Controls.Add(Me.lblOrgange)
        Me.ugbDetails.Controls.Add(Me.Label3)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance2
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(3, 3)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(685, 58)
        Me.ugbDetails.TabIndex = 672
        '
        'pbEmp
        '
        Me.pbEmp.BackColor = System.Drawing.Color.Transparent
        Me.pbEmp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbEmp.Image = My.Resources.Resources.project_manager_wizard
        Me.pbEmp.Location = New System.Drawing.Point(619, 4)
        Me.pbEmp.Name = "pbEmp"
        Me.pbEmp.Size = New System.Drawing.Size(36, 50)
        Me.pbEmp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbEmp.TabIndex = 674
        Me.pbEmp.TabStop = False
        '
        'lblDet
        '
        Me.lblDet.AutoSize = True
        Me.lblDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblDet.Location = New System.Drawing.Point(164, 11)
        Me.lblDet.Name = "lblDet"
        Me.lblDet.Size = New System.Drawing.Size(107, 32)
        Me.lblDet.TabIndex = 670
        Me.lblDet.Text = "Details"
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Location = New System.Drawing.Point(811, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 18)
        Me.Label3.TabIndex = 663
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
        Me.lblEmo.Location = New System.Drawing.Point(27, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(146, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Employee"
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
        'btnNextTeam
        '
        Me.btnNextTeam.BackColor = System.Drawing.Color.Transparent
        Me.btnNextTeam.BackgroundImage = My.Resources.Resources.next_gray
        Me.btnNextTeam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNextTeam.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNextTeam.FlatAppearance.BorderSize = 0
        Me.btnNextTeam.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNextTeam.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNextTeam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNextTeam.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextTeam.Location = New System.Drawing.Point(584, 520)
        Me.btnNextTeam.Name = "btnNextTeam"
        Me.btnNextTeam.Size = New System.Drawing.Size(97, 30)
        Me.btnNextTeam.TabIndex = 670
        Me.btnNextTeam.Text = "Next"
        Me.btnNextTeam.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnNextTeam, "Next")
        Me.btnNextTeam.UseVisualStyleBackColor = False
        '
        'btnIntro
        '
        Me.btnIntro.BackColor = System.Drawing.Color.Transparent
        Me.btnIntro.BackgroundImage = My.Resources.Resources.previous_gray
        Me.btnIntro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIntro.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnIntro.FlatAppearance.BorderSize = 0
        Me.btnIntro.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnIntro.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnIntro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIntro.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIntro.Location = New System.Drawing.Point(427, 520)
        Me.btnIntro.Name = "btnIntro"
        Me.btnIntro.Size = New System.Drawing.Size(151, 30)
        Me.btnIntro.TabIndex = 669
        Me.btnIntro.Text = "Previous"
        Me.btnIntro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnIntro, "Previous")
        Me.btnIntro.UseVisualStyleBackColor = False
        '
        'btnSkipEmp
        '
        Me.btnSkipEmp.BackColor = System.Drawing.Color.Transparent
        Me.btnSkipEmp.BackgroundImage = My.Resources.Resources.skip_gray
        Me.btnSkipEmp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSkipEmp.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnSkipEmp.FlatAppearance.BorderSize = 0
        Me.btnSkipEmp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSkipEmp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSkipEmp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSkipEmp.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSkipEmp.Location = New System.Drawing.Point(-5, 520)
        Me.btnSkipEmp.Name = "btnSkipEmp"
        Me.btnSkipEmp.Size = New System.Drawing.Size(102, 30)
        Me.btnSkipEmp.TabIndex = 668
        Me.btnSkipEmp.Text = "Skip"
        Me.btnSkipEmp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnSkipEmp, "Skip Wizard")
        Me.btnSkipEmp.UseVisualStyleBackColor = False
        '
        'ufteEmp
        '
        Appearance3.BackColor = System.Drawing.Color.Ivory
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.ItalicAsString = "False"
        Appearance3.FontData.Name = "Tahoma"
        Appearance3.FontData.SizeInPoints = 8.25!
        Appearance3.FontData.StrikeoutAsString = "False"
        Appearance3.FontData.UnderlineAsString = "False"
        Me.ufteEmp.Appearance = Appearance3
        Me.ufteEmp.Location = New System.Drawing.Point(34, 392)
        Me.ufteEmp.Name = "ufteEmp"
        Me.ufteEmp.ReadOnly = True
        Me.ufteEmp.Size = New System.Drawing.Size(624, 99)
        Me.ufteEmp.TabIndex = 667
        Me.ufteEmp.Value = resources.GetString("ufteEmp.Value")
        '
        'lblEmployee
        '
        Me.lblEmployee.AutoSize = True
        Me.lblEmployee.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployee.Location = New System.Drawing.Point(33, 102)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(222, 32)
        Me.lblEmployee.TabIndex = 8
        Me.lblEmployee.Text = "Please enter Employee Name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter each em" & _
            "ployee in new line"
        '
        'txtEmployee
        '
        Me.txtEmployee.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployee.ForeColor = System.Drawing.Color.Black
        Me.txtEmployee.Location = New System.Drawing.Point(36, 137)
        Me.txtEmployee.Multiline = True
        Me.txtEmployee.Name = "txtEmployee"
        Me.txtEmployee.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEmployee.Size = New System.Drawing.Size(255, 203)
        Me.txtEmployee.TabIndex = 7
        '
        'tpTeam
        '
        Me.tpTeam.BackColor = System.Drawing.Color.White
        Me.tpTeam.Controls.Add(Me.rbTeam)
        Me.tpTeam.Controls.Add(Me.rbNoteam)
        Me.tpTeam.Controls.Add(Me.ugbTeam)
        Me.tpTeam.Controls.Add(Me.ufteTeam)
        Me.tpTeam.Controls.Add(Me.lblOwner)
        Me.tpTeam.Controls.Add(Me.lblTeam)
        Me.tpTeam.Controls.Add(Me.cboTM)
        Me.tpTeam.Controls.Add(Me.txtTeam)
        Me.tpTeam.Controls.Add(Me.btnNxtProduct)
        Me.tpTeam.Controls.Add(Me.btnPrevEmp)
        Me.tpTeam.Controls.Add(Me.btnSkipTeam)
        Me.tpTeam.Location = New System.Drawing.Point(4, 22)
        Me.tpTeam.Name = "tpTeam"
        Me.tpTeam.Padding = New System.Windows.Forms.Padding(3)
        Me.tpTeam.Size = New System.Drawing.Size(691, 592)
        Me.tpTeam.TabIndex = 2
        Me.tpTeam.Text = "Team"
        '
        'rbTeam
        '
        Me.rbTeam.AutoSize = True
        Me.rbTeam.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTeam.Location = New System.Drawing.Point(39, 118)
        Me.rbTeam.Name = "rbTeam"
        Me.rbTeam.Size = New System.Drawing.Size(108, 20)
        Me.rbTeam.TabIndex = 682
        Me.rbTeam.Text = "Define Team"
        Me.rbTeam.UseVisualStyleBackColor = True
        '
        'rbNoteam
        '
        Me.rbNoteam.AutoSize = True
        Me.rbNoteam.Checked = True
        Me.rbNoteam.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNoteam.Location = New System.Drawing.Point(39, 89)
        Me.rbNoteam.Name = "rbNoteam"
        Me.rbNoteam.Size = New System.Drawing.Size(84, 20)
        Me.rbNoteam.TabIndex = 681
        Me.rbNoteam.TabStop = True
        Me.rbNoteam.Text = "No Team"
        Me.rbNoteam.UseVisualStyleBackColor = True
        '
        'ugbTeam
        '
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbTeam.Appearance = Appearance4
        Me.ugbTeam.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbTeam.Controls.Add(Me.pbTeam)
        Me.ugbTeam.Controls.Add(Me.Label1)
        Me.ugbTeam.Controls.Add(Me.lblDetailsT)
        Me.ugbTeam.Controls.Add(Me.Label6)
        Me.ugbTeam.Controls.Add(Me.Button1)
        Me.ugbTeam.Controls.Add(Me.lblTeamH)
        Me.ugbTeam.Controls.Add(Me.Button2)
        Me.ugbTeam.Dock = System.Windows.Forms.DockStyle.Top
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbTeam.HeaderAppearance = Appearance5
        Me.ugbTeam.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbTeam.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbTeam.Location = New System.Drawing.Point(3, 3)
        Me.ugbTeam.Name = "ugbTeam"
        Me.ugbTeam.Size = New System.Drawing.Size(685, 58)
        Me.ugbTeam.TabIndex = 680
        '
        'pbTeam
        '
        Me.pbTeam.BackColor = System.Drawing.Color.Transparent
        Me.pbTeam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbTeam.Image = My.Resources.Resources.Team_wizard
        Me.pbTeam.Location = New System.Drawing.Point(603, 4)
        Me.pbTeam.Name = "pbTeam"
        Me.pbTeam.Size = New System.Drawing.Size(52, 50)
        Me.pbTeam.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbTeam.TabIndex = 675
        Me.pbTeam.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(757, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 18)
        Me.Label1.TabIndex = 671
        Me.Label1.Text = "Sam Example"
        Me.Label1.Visible = False
        '
        'lblDetailsT
        '
        Me.lblDetailsT.AutoSize = True
        Me.lblDetailsT.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetailsT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblDetailsT.Location = New System.Drawing.Point(108, 11)
        Me.lblDetailsT.Name = "lblDetailsT"
        Me.lblDetailsT.Size = New System.Drawing.Size(107, 32)
        Me.lblDetailsT.TabIndex = 670
        Me.lblDetailsT.Text = "Details"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Location = New System.Drawing.Point(811, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(0, 18)
        Me.Label6.TabIndex = 663
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(950, 20)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 26)
        Me.Button1.TabIndex = 657
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'lblTeamH
        '
        Me.lblTeamH.AutoSize = True
        Me.lblTeamH.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamH.ForeColor = System.Drawing.Color.Black
        Me.lblTeamH.Location = New System.Drawing.Point(27, 11)
        Me.lblTeamH.Name = "lblTeamH"
        Me.lblTeamH.Size = New System.Drawing.Size(90, 32)
        Me.lblTeamH.TabIndex = 664
        Me.lblTeamH.Text = "Team"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(776, 20)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(30, 26)
        Me.Button2.TabIndex = 658
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'ufteTeam
        '
        Appearance6.BackColor = System.Drawing.Color.Ivory
        Appearance6.BorderColor = System.Drawing.Color.Silver
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.ItalicAsString = "False"
        Appearance6.FontData.Name = "Tahoma"
        Appearance6.FontData.SizeInPoints = 8.25!
        Appearance6.FontData.StrikeoutAsString = "False"
        Appearance6.FontData.UnderlineAsString = "False"
        Me.ufteTeam.Appearance = Appearance6
        Me.ufteTeam.Location = New System.Drawing.Point(34, 392)
        Me.ufteTeam.Name = "ufteTeam"
        Me.ufteTeam.ReadOnly = True
        Me.ufteTeam.Size = New System.Drawing.Size(624, 99)
        Me.ufteTeam.TabIndex = 679
        Me.ufteTeam.Value = resources.GetString("ufteTeam.Value")
        '
        'lblOwner
        '
        Me.lblOwner.AutoSize = True
        Me.lblOwner.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOwner.Location = New System.Drawing.Point(36, 214)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(50, 16)
        Me.lblOwner.TabIndex = 677
        Me.lblOwner.Text = "Owner"
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam.Location = New System.Drawing.Point(35, 174)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(44, 16)
        Me.lblTeam.TabIndex = 676
        Me.lblTeam.Text = "Team"
        '
        'cboTM
        '
        Me.cboTM.Enabled = False
        Me.cboTM.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTM.FormattingEnabled = True
        Me.cboTM.Location = New System.Drawing.Point(134, 211)
        Me.cboTM.Name = "cboTM"
        Me.cboTM.Size = New System.Drawing.Size(210, 24)
        Me.cboTM.TabIndex = 675
        '
        'txtTeam
        '
        Me.txtTeam.BackColor = System.Drawing.Color.White
        Me.txtTeam.Enabled = False
        Me.txtTeam.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTeam.ForeColor = System.Drawing.Color.Black
        Me.txtTeam.Location = New System.Drawing.Point(134, 171)
        Me.txtTeam.MaxLength = 50
        Me.txtTeam.Name = "txtTeam"
        Me.txtTeam.Size = New System.Drawing.Size(210, 23)
        Me.txtTeam.TabIndex = 674
        '
        'btnNxtProduct
        '
        Me.btnNxtProduct.BackColor = System.Drawing.Color.Transparent
        Me.btnNxtProduct.BackgroundImage = My.Resources.Resources.next_gray
        Me.btnNxtProduct.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNxtProduct.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNxtProduct.FlatAppearance.BorderSize = 0
        Me.btnNxtProduct.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNxtProduct.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNxtProduct.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNxtProduct.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNxtProduct.Location = New System.Drawing.Point(584, 520)
        Me.btnNxtProduct.Name = "btnNxtProduct"
        Me.btnNxtProduct.Size = New System.Drawing.Size(97, 30)
        Me.btnNxtProduct.TabIndex = 673
        Me.btnNxtProduct.Text = "Next"
        Me.btnNxtProduct.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnNxtProduct, "Next")
        Me.btnNxtProduct.UseVisualStyleBackColor = False
        '
        'btnPrevEmp
        '
        Me.btnPrevEmp.BackColor = System.Drawing.Color.Transparent
        Me.btnPrevEmp.BackgroundImage = My.Resources.Resources.previous_gray
        Me.btnPrevEmp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrevEmp.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPrevEmp.FlatAppearance.BorderSize = 0
        Me.btnPrevEmp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnPrevEmp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnPrevEmp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevEmp.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevEmp.Location = New System.Drawing.Point(427, 520)
        Me.btnPrevEmp.Name = "btnPrevEmp"
        Me.btnPrevEmp.Size = New System.Drawing.Size(151, 30)
        Me.btnPrevEmp.TabIndex = 672
        Me.btnPrevEmp.Text = "Previous"
        Me.btnPrevEmp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnPrevEmp, "Previous")
        Me.btnPrevEmp.UseVisualStyleBackColor = False
        '
        'btnSkipTeam
        '
        Me.btnSkipTeam.BackColor = System.Drawing.Color.Transparent
        Me.btnSkipTeam.BackgroundImage = My.Resources.Resources.skip_gray
        Me.btnSkipTeam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSkipTeam.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnSkipTeam.FlatAppearance.BorderSize = 0
        Me.btnSkipTeam.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSkipTeam.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSkipTeam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSkipTeam.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSkipTeam.Location = New System.Drawing.Point(-5, 520)
        Me.btnSkipTeam.Name = "btnSkipTeam"
        Me.btnSkipTeam.Size = New System.Drawing.Size(102, 30)
        Me.btnSkipTeam.TabIndex = 671
        Me.btnSkipTeam.Text = "Skip"
        Me.btnSkipTeam.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnSkipTeam, "Skip Wizard")
        Me.btnSkipTeam.UseVisualStyleBackColor = False
        '
        'tpProduct
        '
        Me.tpProduct.BackColor = System.Drawing.Color.White
        Me.tpProduct.Controls.Add(Me.ugbProduct)
        Me.tpProduct.Controls.Add(Me.ufteProduct)
        Me.tpProduct.Controls.Add(Me.lblProduct)
        Me.tpProduct.Controls.Add(Me.txtProduct)
        Me.tpProduct.Controls.Add(Me.btnNxtRegion)
        Me.tpProduct.Controls.Add(Me.btnPrevTeam)
        Me.tpProduct.Controls.Add(Me.btnSkipProduct)
        Me.tpProduct.Location = New System.Drawing.Point(4, 22)
        Me.tpProduct.Name = "tpProduct"
        Me.tpProduct.Padding = New System.Windows.Forms.Padding(3)
        Me.tpProduct.Size = New System.Drawing.Size(691, 592)
        Me.tpProduct.TabIndex = 3
        Me.tpProduct.Text = "Product"
        '
        'ugbProduct
        '
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbProduct.Appearance = Appearance7
        Me.ugbProduct.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbProduct.Controls.Add(Me.pbProduct)
        Me.ugbProduct.Controls.Add(Me.Label4)
        Me.ugbProduct.Controls.Add(Me.lblDetPro)
        Me.ugbProduct.Controls.Add(Me.Label7)
        Me.ugbProduct.Controls.Add(Me.Button3)
        Me.ugbProduct.Controls.Add(Me.lblProductH)
        Me.ugbProduct.Controls.Add(Me.Button4)
        Me.ugbProduct.Dock = System.Windows.Forms.DockStyle.Top
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbProduct.HeaderAppearance = Appearance8
        Me.ugbProduct.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbProduct.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbProduct.Location = New System.Drawing.Point(3, 3)
        Me.ugbProduct.Name = "ugbProduct"
        Me.ugbProduct.Size = New System.Drawing.Size(685, 58)
        Me.ugbProduct.TabIndex = 681
        '
        'pbProduct
        '
        Me.pbProduct.BackColor = System.Drawing.Color.Transparent
        Me.pbProduct.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbProduct.Image = My.Resources.Resources.product_details
        Me.pbProduct.Location = New System.Drawing.Point(603, 4)
        Me.pbProduct.Name = "pbProduct"
        Me.pbProduct.Size = New System.Drawing.Size(52, 50)
        Me.pbProduct.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbProduct.TabIndex = 675
        Me.pbProduct.TabStop = False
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
        Me.Label4.Text = "Sam Example"
        Me.Label4.Visible = False
        '
        'lblDetPro
        '
        Me.lblDetPro.AutoSize = True
        Me.lblDetPro.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetPro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblDetPro.Location = New System.Drawing.Point(137, 11)
        Me.lblDetPro.Name = "lblDetPro"
        Me.lblDetPro.Size = New System.Drawing.Size(107, 32)
        Me.lblDetPro.TabIndex = 670
        Me.lblDetPro.Text = "Details"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.Location = New System.Drawing.Point(811, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 18)
        Me.Label7.TabIndex = 663
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(950, 20)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(30, 26)
        Me.Button3.TabIndex = 657
        Me.Button3.UseVisualStyleBackColor = False
        Me.Button3.Visible = False
        '
        'lblProductH
        '
        Me.lblProductH.AutoSize = True
        Me.lblProductH.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductH.ForeColor = System.Drawing.Color.Black
        Me.lblProductH.Location = New System.Drawing.Point(27, 11)
        Me.lblProductH.Name = "lblProductH"
        Me.lblProductH.Size = New System.Drawing.Size(118, 32)
        Me.lblProductH.TabIndex = 664
        Me.lblProductH.Text = "Product"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Transparent
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(776, 20)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(30, 26)
        Me.Button4.TabIndex = 658
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'ufteProduct
        '
        Appearance9.BackColor = System.Drawing.Color.Ivory
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.FontData.ItalicAsString = "False"
        Appearance9.FontData.Name = "Tahoma"
        Appearance9.FontData.SizeInPoints = 8.25!
        Appearance9.FontData.StrikeoutAsString = "False"
        Appearance9.FontData.UnderlineAsString = "False"
        Me.ufteProduct.Appearance = Appearance9
        Me.ufteProduct.Location = New System.Drawing.Point(34, 392)
        Me.ufteProduct.Name = "ufteProduct"
        Me.ufteProduct.ReadOnly = True
        Me.ufteProduct.Size = New System.Drawing.Size(624, 99)
        Me.ufteProduct.TabIndex = 675
        Me.ufteProduct.Value = resources.GetString("ufteProduct.Value")
        '
        'lblProduct
        '
        Me.lblProduct.AutoSize = True
        Me.lblProduct.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProduct.Location = New System.Drawing.Point(33, 102)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(211, 32)
        Me.lblProduct.TabIndex = 10
        Me.lblProduct.Text = "Please enter Product Name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter each P" & _
            "roduct in new line"
        '
        'txtProduct
        '
        Me.txtProduct.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduct.ForeColor = System.Drawing.Color.Black
        Me.txtProduct.Location = New System.Drawing.Point(36, 137)
        Me.txtProduct.Multiline = True
        Me.txtProduct.Name = "txtProduct"
        Me.txtProduct.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtProduct.Size = New System.Drawing.Size(255, 203)
        Me.txtProduct.TabIndex = 9
        '
        'btnNxtRegion
        '
        Me.btnNxtRegion.BackColor = System.Drawing.Color.Transparent
        Me.btnNxtRegion.BackgroundImage = My.Resources.Resources.next_gray
        Me.btnNxtRegion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNxtRegion.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNxtRegion.FlatAppearance.BorderSize = 0
        Me.btnNxtRegion.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNxtRegion.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNxtRegion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNxtRegion.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNxtRegion.Location = New System.Drawing.Point(584, 520)
        Me.btnNxtRegion.Name = "btnNxtRegion"
        Me.btnNxtRegion.Size = New System.Drawing.Size(97, 30)
        Me.btnNxtRegion.TabIndex = 673
        Me.btnNxtRegion.Text = "Next"
        Me.btnNxtRegion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnNxtRegion, "Next")
        Me.btnNxtRegion.UseVisualStyleBackColor = False
        '
        'btnPrevTeam
        '
        Me.btnPrevTeam.BackColor = System.Drawing.Color.Transparent
        Me.btnPrevTeam.BackgroundImage = My.Resources.Resources.previous_gray
        Me.btnPrevTeam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrevTeam.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPrevTeam.FlatAppearance.BorderSize = 0
        Me.btnPrevTeam.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnPrevTeam.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnPrevTeam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevTeam.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevTeam.Location = New System.Drawing.Point(427, 520)
        Me.btnPrevTeam.Name = "btnPrevTeam"
        Me.btnPrevTeam.Size = New System.Drawing.Size(151, 30)
        Me.btnPrevTeam.TabIndex = 672
        Me.btnPrevTeam.Text = "Previous"
        Me.btnPrevTeam.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnPrevTeam, "Previous")
        Me.btnPrevTeam.UseVisualStyleBackColor = False
        '
        'btnSkipProduct
        '
        Me.btnSkipProduct.BackColor = System.Drawing.Color.Transparent
        Me.btnSkipProduct.BackgroundImage = My.Resources.Resources.skip_gray
        Me.btnSkipProduct.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSkipProduct.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnSkipProduct.FlatAppearance.BorderSize = 0
        Me.btnSkipProduct.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSkipProduct.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSkipProduct.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSkipProduct.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSkipProduct.Location = New System.Drawing.Point(-5, 520)
        Me.btnSkipProduct.Name = "btnSkipProduct"
        Me.btnSkipProduct.Size = New System.Drawing.Size(102, 30)
        Me.btnSkipProduct.TabIndex = 671
        Me.btnSkipProduct.Text = "Skip"
        Me.btnSkipProduct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnSkipProduct, "Skip")
        Me.btnSkipProduct.UseVisualStyleBackColor = False
        '
        'tpRegion
        '
        Me.tpRegion.BackColor = System.Drawing.Color.White
        Me.tpRegion.Controls.Add(Me.ugbRegion)
        Me.tpRegion.Controls.Add(Me.ufteRegion)
        Me.tpRegion.Controls.Add(Me.lblRegion)
        Me.tpRegion.Controls.Add(Me.txtRegion)
        Me.tpRegion.Controls.Add(Me.btnNxtFollwup)
        Me.tpRegion.Controls.Add(Me.btnPrevProduct)
        Me.tpRegion.Controls.Add(Me.btnSkipRegion)
        Me.tpRegion.Location = New System.Drawing.Point(4, 22)
        Me.tpRegion.Name = "tpRegion"
        Me.tpRegion.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRegion.Size = New System.Drawing.Size(691, 592)
        Me.tpRegion.TabIndex = 4
        Me.tpRegion.Text = "Region"
        '
        'ugbRegion
        '
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbRegion.Appearance = Appearance10
        Me.ugbRegion.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbRegion.Controls.Add(Me.pbRegion)
        Me.ugbRegion.Controls.Add(Me.Label5)
        Me.ugbRegion.Controls.Add(Me.lblRegDet)
        Me.ugbRegion.Controls.Add(Me.Label9)
        Me.ugbRegion.Controls.Add(Me.Button5)
        Me.ugbRegion.Controls.Add(Me.lblReg)
        Me.ugbRegion.Controls.Add(Me.Button6)
        Me.ugbRegion.Dock = System.Windows.Forms.DockStyle.Top
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbRegion.HeaderAppearance = Appearance11
        Me.ugbRegion.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbRegion.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbRegion.Location = New System.Drawing.Point(3, 3)
        Me.ugbRegion.Name = "ugbRegion"
        Me.ugbRegion.Size = New System.Drawing.Size(685, 58)
        Me.ugbRegion.TabIndex = 682
        '
        'pbRegion
        '
        Me.pbRegion.BackColor = System.Drawing.Color.Transparent
        Me.pbRegion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbRegion.Image = My.Resources.Resources.region
        Me.pbRegion.Location = New System.Drawing.Point(603, 4)
        Me.pbRegion.Name = "pbRegion"
        Me.pbRegion.Size = New System.Drawing.Size(52, 50)
        Me.pbRegion.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbRegion.TabIndex = 675
        Me.pbRegion.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(757, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(133, 18)
        Me.Label5.TabIndex = 671
        Me.Label5.Text = "Sam Example"
        Me.Label5.Visible = False
        '
        'lblRegDet
        '
        Me.lblRegDet.AutoSize = True
        Me.lblRegDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblRegDet.Location = New System.Drawing.Point(126, 11)
        Me.lblRegDet.Name = "lblRegDet"
        Me.lblRegDet.Size = New System.Drawing.Size(107, 32)
        Me.lblRegDet.TabIndex = 670
        Me.lblRegDet.Text = "Details"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.Location = New System.Drawing.Point(811, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 18)
        Me.Label9.TabIndex = 663
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Transparent
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(950, 20)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(30, 26)
        Me.Button5.TabIndex = 657
        Me.Button5.UseVisualStyleBackColor = False
        Me.Button5.Visible = False
        '
        'lblReg
        '
        Me.lblReg.AutoSize = True
        Me.lblReg.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReg.ForeColor = System.Drawing.Color.Black
        Me.lblReg.Location = New System.Drawing.Point(27, 11)
        Me.lblReg.Name = "lblReg"
        Me.lblReg.Size = New System.Drawing.Size(107, 32)
        Me.lblReg.TabIndex = 664
        Me.lblReg.Text = "Region"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Transparent
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Location = New System.Drawing.Point(776, 20)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(30, 26)
        Me.Button6.TabIndex = 658
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.Visible = False
        '
        'ufteRegion
        '
        Appearance12.BackColor = System.Drawing.Color.Ivory
        Appearance12.BorderColor = System.Drawing.Color.Silver
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.FontData.ItalicAsString = "False"
        Appearance12.FontData.Name = "Tahoma"
        Appearance12.FontData.SizeInPoints = 8.25!
        Appearance12.FontData.StrikeoutAsString = "False"
        Appearance12.FontData.UnderlineAsString = "False"
        Me.ufteRegion.Appearance = Appearance12
        Me.ufteRegion.Location = New System.Drawing.Point(34, 392)
        Me.ufteRegion.Name = "ufteRegion"
        Me.ufteRegion.ReadOnly = True
        Me.ufteRegion.Size = New System.Drawing.Size(624, 99)
        Me.ufteRegion.TabIndex = 678
        Me.ufteRegion.Value = resources.GetString("ufteRegion.Value")
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegion.Location = New System.Drawing.Point(33, 102)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(203, 32)
        Me.lblRegion.TabIndex = 12
        Me.lblRegion.Text = "Please enter Region Name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter each Reg" & _
            "ion in new line"
        '
        'txtRegion
        '
        Me.txtRegion.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegion.ForeColor = System.Drawing.Color.Black
        Me.txtRegion.Location = New System.Drawing.Point(36, 137)
        Me.txtRegion.Multiline = True
        Me.txtRegion.Name = "txtRegion"
        Me.txtRegion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRegion.Size = New System.Drawing.Size(255, 203)
        Me.txtRegion.TabIndex = 11
        '
        'btnNxtFollwup
        '
        Me.btnNxtFollwup.BackColor = System.Drawing.Color.Transparent
        Me.btnNxtFollwup.BackgroundImage = My.Resources.Resources.next_gray
        Me.btnNxtFollwup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNxtFollwup.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNxtFollwup.FlatAppearance.BorderSize = 0
        Me.btnNxtFollwup.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNxtFollwup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNxtFollwup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNxtFollwup.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNxtFollwup.Location = New System.Drawing.Point(584, 520)
        Me.btnNxtFollwup.Name = "btnNxtFollwup"
        Me.btnNxtFollwup.Size = New System.Drawing.Size(97, 30)
        Me.btnNxtFollwup.TabIndex = 676
        Me.btnNxtFollwup.Text = "Next"
        Me.btnNxtFollwup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnNxtFollwup, "Next")
        Me.btnNxtFollwup.UseVisualStyleBackColor = False
        '
        'btnPrevProduct
        '
        Me.btnPrevProduct.BackColor = System.Drawing.Color.Transparent
        Me.btnPrevProduct.BackgroundImage = My.Resources.Resources.previous_gray
        Me.btnPrevProduct.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrevProduct.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPrevProduct.FlatAppearance.BorderSize = 0
        Me.btnPrevProduct.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnPrevProduct.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnPrevProduct.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevProduct.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevProduct.Location = New System.Drawing.Point(427, 520)
        Me.btnPrevProduct.Name = "btnPrevProduct"
        Me.btnPrevProduct.Size = New System.Drawing.Size(151, 30)
        Me.btnPrevProduct.TabIndex = 675
        Me.btnPrevProduct.Text = "Previous"
        Me.btnPrevProduct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnPrevProduct, "Previous")
        Me.btnPrevProduct.UseVisualStyleBackColor = False
        '
        'btnSkipRegion
        '
        Me.btnSkipRegion.BackColor = System.Drawing.Color.Transparent
        Me.btnSkipRegion.BackgroundImage = My.Resources.Resources.skip_gray
        Me.btnSkipRegion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSkipRegion.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnSkipRegion.FlatAppearance.BorderSize = 0
        Me.btnSkipRegion.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSkipRegion.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSkipRegion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSkipRegion.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSkipRegion.Location = New System.Drawing.Point(-5, 520)
        Me.btnSkipRegion.Name = "btnSkipRegion"
        Me.btnSkipRegion.Size = New System.Drawing.Size(102, 30)
        Me.btnSkipRegion.TabIndex = 674
        Me.btnSkipRegion.Text = "Skip"
        Me.btnSkipRegion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnSkipRegion, "Skip Wizard")
        Me.btnSkipRegion.UseVisualStyleBackColor = False
        '
        'tpFollowup
        '
        Me.tpFollowup.BackColor = System.Drawing.Color.White
        Me.tpFollowup.Controls.Add(Me.ugbFollowup)
        Me.tpFollowup.Controls.Add(Me.ufteFT)
        Me.tpFollowup.Controls.Add(Me.lblFollouwpType)
        Me.tpFollowup.Controls.Add(Me.txtFollowupType)
        Me.tpFollowup.Controls.Add(Me.btnNxtStatus)
        Me.tpFollowup.Controls.Add(Me.btnPrevRegion)
        Me.tpFollowup.Controls.Add(Me.btnSkipFT)
        Me.tpFollowup.Location = New System.Drawing.Point(4, 22)
        Me.tpFollowup.Name = "tpFollowup"
        Me.tpFollowup.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFollowup.Size = New System.Drawing.Size(691, 592)
        Me.tpFollowup.TabIndex = 5
        Me.tpFollowup.Text = "Followup Type"
        '
        'ugbFollowup
        '
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbFollowup.Appearance = Appearance13
        Me.ugbFollowup.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbFollowup.Controls.Add(Me.pbFollowup)
        Me.ugbFollowup.Controls.Add(Me.Label8)
        Me.ugbFollowup.Controls.Add(Me.lblFTDet)
        Me.ugbFollowup.Controls.Add(Me.Label11)
        Me.ugbFollowup.Controls.Add(Me.Button7)
        Me.ugbFollowup.Controls.Add(Me.lblFollowupType)
        Me.ugbFollowup.Controls.Add(Me.Button8)
        Me.ugbFollowup.Dock = System.Windows.Forms.DockStyle.Top
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbFollowup.HeaderAppearance = Appearance14
        Me.ugbFollowup.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbFollowup.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbFollowup.Location = New System.Drawing.Point(3, 3)
        Me.ugbFollowup.Name = "ugbFollowup"
        Me.ugbFollowup.Size = New System.Drawing.Size(685, 58)
        Me.ugbFollowup.TabIndex = 683
        '
        'pbFollowup
        '
        Me.pbFollowup.BackColor = System.Drawing.Color.Transparent
        Me.pbFollowup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbFollowup.Image = My.Resources.Resources.followup
        Me.pbFollowup.Location = New System.Drawing.Point(579, 4)
        Me.pbFollowup.Name = "pbFollowup"
        Me.pbFollowup.Size = New System.Drawing.Size(76, 50)
        Me.pbFollowup.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFollowup.TabIndex = 675
        Me.pbFollowup.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(757, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(133, 18)
        Me.Label8.TabIndex = 671
        Me.Label8.Text = "Sam Example"
        Me.Label8.Visible = False
        '
        'lblFTDet
        '
        Me.lblFTDet.AutoSize = True
        Me.lblFTDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFTDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblFTDet.Location = New System.Drawing.Point(231, 11)
        Me.lblFTDet.Name = "lblFTDet"
        Me.lblFTDet.Size = New System.Drawing.Size(107, 32)
        Me.lblFTDet.TabIndex = 670
        Me.lblFTDet.Text = "Details"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label11.Location = New System.Drawing.Point(811, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(0, 18)
        Me.Label11.TabIndex = 663
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Transparent
        Me.Button7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.Button7.FlatAppearance.BorderSize = 0
        Me.Button7.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Location = New System.Drawing.Point(950, 20)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(30, 26)
        Me.Button7.TabIndex = 657
        Me.Button7.UseVisualStyleBackColor = False
        Me.Button7.Visible = False
        '
        'lblFollowupType
        '
        Me.lblFollowupType.AutoSize = True
        Me.lblFollowupType.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFollowupType.ForeColor = System.Drawing.Color.Black
        Me.lblFollowupType.Location = New System.Drawing.Point(27, 11)
        Me.lblFollowupType.Name = "lblFollowupType"
        Me.lblFollowupType.Size = New System.Drawing.Size(209, 32)
        Me.lblFollowupType.TabIndex = 664
        Me.lblFollowupType.Text = "Followup Type"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Transparent
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.Button8.FlatAppearance.BorderSize = 0
        Me.Button8.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Location = New System.Drawing.Point(776, 20)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(30, 26)
        Me.Button8.TabIndex = 658
        Me.Button8.UseVisualStyleBackColor = False
        Me.Button8.Visible = False
        '
        'ufteFT
        '
        Appearance15.BackColor = System.Drawing.Color.Ivory
        Appearance15.BorderColor = System.Drawing.Color.Silver
        Appearance15.FontData.BoldAsString = "False"
        Appearance15.FontData.ItalicAsString = "False"
        Appearance15.FontData.Name = "Tahoma"
        Appearance15.FontData.SizeInPoints = 8.25!
        Appearance15.FontData.StrikeoutAsString = "False"
        Appearance15.FontData.UnderlineAsString = "False"
        Me.ufteFT.Appearance = Appearance15
        Me.ufteFT.Location = New System.Drawing.Point(34, 392)
        Me.ufteFT.Name = "ufteFT"
        Me.ufteFT.ReadOnly = True
        Me.ufteFT.Size = New System.Drawing.Size(624, 99)
        Me.ufteFT.TabIndex = 681
        Me.ufteFT.Value = resources.GetString("ufteFT.Value")
        '
        'lblFollouwpType
        '
        Me.lblFollouwpType.AutoSize = True
        Me.lblFollouwpType.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFollouwpType.Location = New System.Drawing.Point(33, 102)
        Me.lblFollouwpType.Name = "lblFollouwpType"
        Me.lblFollouwpType.Size = New System.Drawing.Size(255, 32)
        Me.lblFollouwpType.TabIndex = 14
        Me.lblFollouwpType.Text = "Please enter Followup Type" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter each Fo" & _
            "llowup Type in new line"
        '
        'txtFollowupType
        '
        Me.txtFollowupType.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFollowupType.ForeColor = System.Drawing.Color.Black
        Me.txtFollowupType.Location = New System.Drawing.Point(36, 137)
        Me.txtFollowupType.Multiline = True
        Me.txtFollowupType.Name = "txtFollowupType"
        Me.txtFollowupType.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFollowupType.Size = New System.Drawing.Size(255, 203)
        Me.txtFollowupType.TabIndex = 13
        Me.txtFollowupType.Text = "Phone" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Personal Visit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Fax"
        '
        'btnNxtStatus
        '
        Me.btnNxtStatus.BackColor = System.Drawing.Color.Transparent
        Me.btnNxtStatus.BackgroundImage = My.Resources.Resources.next_gray
        Me.btnNxtStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNxtStatus.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNxtStatus.FlatAppearance.BorderSize = 0
        Me.btnNxtStatus.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNxtStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNxtStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNxtStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNxtStatus.Location = New System.Drawing.Point(584, 520)
        Me.btnNxtStatus.Name = "btnNxtStatus"
        Me.btnNxtStatus.Size = New System.Drawing.Size(97, 30)
        Me.btnNxtStatus.TabIndex = 679
        Me.btnNxtStatus.Text = "Next"
        Me.btnNxtStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnNxtStatus, "Next")
        Me.btnNxtStatus.UseVisualStyleBackColor = False
        '
        'btnPrevRegion
        '
        Me.btnPrevRegion.BackColor = System.Drawing.Color.Transparent
        Me.btnPrevRegion.BackgroundImage = My.Resources.Resources.previous_gray
        Me.btnPrevRegion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrevRegion.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPrevRegion.FlatAppearance.BorderSize = 0
        Me.btnPrevRegion.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnPrevRegion.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnPrevRegion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevRegion.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevRegion.Location = New System.Drawing.Point(427, 520)
        Me.btnPrevRegion.Name = "btnPrevRegion"
        Me.btnPrevRegion.Size = New System.Drawing.Size(151, 30)
        Me.btnPrevRegion.TabIndex = 678
        Me.btnPrevRegion.Text = "Previous"
        Me.btnPrevRegion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnPrevRegion, "Previous")
        Me.btnPrevRegion.UseVisualStyleBackColor = False
        '
        'btnSkipFT
        '
        Me.btnSkipFT.BackColor = System.Drawing.Color.Transparent
        Me.btnSkipFT.BackgroundImage = My.Resources.Resources.skip_gray
        Me.btnSkipFT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSkipFT.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnSkipFT.FlatAppearance.BorderSize = 0
        Me.btnSkipFT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSkipFT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSkipFT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSkipFT.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSkipFT.Location = New System.Drawing.Point(-5, 520)
        Me.btnSkipFT.Name = "btnSkipFT"
        Me.btnSkipFT.Size = New System.Drawing.Size(102, 30)
        Me.btnSkipFT.TabIndex = 677
        Me.btnSkipFT.Text = "Skip"
        Me.btnSkipFT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnSkipFT, "Skip Wizard")
        Me.btnSkipFT.UseVisualStyleBackColor = False
        '
        'tpStatus
        '
        Me.tpStatus.BackColor = System.Drawing.Color.White
        Me.tpStatus.Controls.Add(Me.ugbStsDet)
        Me.tpStatus.Controls.Add(Me.ufteStatus)
        Me.tpStatus.Controls.Add(Me.txtCancel)
        Me.tpStatus.Controls.Add(Me.lblCancel)
        Me.tpStatus.Controls.Add(Me.txtLost)
        Me.tpStatus.Controls.Add(Me.lblLost)
        Me.tpStatus.Controls.Add(Me.lblBooked)
        Me.tpStatus.Controls.Add(Me.txtBooked)
        Me.tpStatus.Controls.Add(Me.btnNxtFinish)
        Me.tpStatus.Controls.Add(Me.btnPrevFT)
        Me.tpStatus.Controls.Add(Me.btnSkipStatus)
        Me.tpStatus.Location = New System.Drawing.Point(4, 22)
        Me.tpStatus.Name = "tpStatus"
        Me.tpStatus.Padding = New System.Windows.Forms.Padding(3)
        Me.tpStatus.Size = New System.Drawing.Size(691, 592)
        Me.tpStatus.TabIndex = 6
        Me.tpStatus.Text = "Status"
        '
        'ugbStsDet
        '
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbStsDet.Appearance = Appearance16
        Me.ugbStsDet.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbStsDet.Controls.Add(Me.pbStatus)
        Me.ugbStsDet.Controls.Add(Me.Label10)
        Me.ugbStsDet.Controls.Add(Me.lblStReason)
        Me.ugbStsDet.Controls.Add(Me.Label13)
        Me.ugbStsDet.Controls.Add(Me.Button9)
        Me.ugbStsDet.Controls.Add(Me.lblSt)
        Me.ugbStsDet.Controls.Add(Me.Button10)
        Me.ugbStsDet.Dock = System.Windows.Forms.DockStyle.Top
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbStsDet.HeaderAppearance = Appearance17
        Me.ugbStsDet.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbStsDet.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbStsDet.Location = New System.Drawing.Point(3, 3)
        Me.ugbStsDet.Name = "ugbStsDet"
        Me.ugbStsDet.Size = New System.Drawing.Size(685, 58)
        Me.ugbStsDet.TabIndex = 688
        '
        'pbStatus
        '
        Me.pbStatus.BackColor = System.Drawing.Color.Transparent
        Me.pbStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbStatus.Image = My.Resources.Resources.status
        Me.pbStatus.Location = New System.Drawing.Point(555, 4)
        Me.pbStatus.Name = "pbStatus"
        Me.pbStatus.Size = New System.Drawing.Size(100, 50)
        Me.pbStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbStatus.TabIndex = 675
        Me.pbStatus.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(757, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(133, 18)
        Me.Label10.TabIndex = 671
        Me.Label10.Text = "Sam Example"
        Me.Label10.Visible = False
        '
        'lblStReason
        '
        Me.lblStReason.AutoSize = True
        Me.lblStReason.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStReason.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblStReason.Location = New System.Drawing.Point(231, 11)
        Me.lblStReason.Name = "lblStReason"
        Me.lblStReason.Size = New System.Drawing.Size(107, 32)
        Me.lblStReason.TabIndex = 670
        Me.lblStReason.Text = "Details"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label13.Location = New System.Drawing.Point(811, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(0, 18)
        Me.Label13.TabIndex = 663
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Transparent
        Me.Button9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.Button9.FlatAppearance.BorderSize = 0
        Me.Button9.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Location = New System.Drawing.Point(950, 20)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(30, 26)
        Me.Button9.TabIndex = 657
        Me.Button9.UseVisualStyleBackColor = False
        Me.Button9.Visible = False
        '
        'lblSt
        '
        Me.lblSt.AutoSize = True
        Me.lblSt.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSt.ForeColor = System.Drawing.Color.Black
        Me.lblSt.Location = New System.Drawing.Point(27, 11)
        Me.lblSt.Name = "lblSt"
        Me.lblSt.Size = New System.Drawing.Size(210, 32)
        Me.lblSt.TabIndex = 664
        Me.lblSt.Text = "Status Reason"
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Transparent
        Me.Button10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button10.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.Button10.FlatAppearance.BorderSize = 0
        Me.Button10.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.Button10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Location = New System.Drawing.Point(776, 20)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(30, 26)
        Me.Button10.TabIndex = 658
        Me.Button10.UseVisualStyleBackColor = False
        Me.Button10.Visible = False
        '
        'ufteStatus
        '
        Appearance18.BackColor = System.Drawing.Color.Ivory
        Appearance18.BorderColor = System.Drawing.Color.Silver
        Appearance18.FontData.BoldAsString = "False"
        Appearance18.FontData.ItalicAsString = "False"
        Appearance18.FontData.Name = "Tahoma"
        Appearance18.FontData.SizeInPoints = 8.25!
        Appearance18.FontData.StrikeoutAsString = "False"
        Appearance18.FontData.UnderlineAsString = "False"
        Me.ufteStatus.Appearance = Appearance18
        Me.ufteStatus.Location = New System.Drawing.Point(34, 392)
        Me.ufteStatus.Name = "ufteStatus"
        Me.ufteStatus.ReadOnly = True
        Me.ufteStatus.Size = New System.Drawing.Size(624, 99)
        Me.ufteStatus.TabIndex = 687
        Me.ufteStatus.Value = resources.GetString("ufteStatus.Value")
        '
        'txtCancel
        '
        Me.txtCancel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCancel.ForeColor = System.Drawing.Color.Black
        Me.txtCancel.Location = New System.Drawing.Point(36, 309)
        Me.txtCancel.Multiline = True
        Me.txtCancel.Name = "txtCancel"
        Me.txtCancel.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCancel.Size = New System.Drawing.Size(255, 72)
        Me.txtCancel.TabIndex = 685
        Me.txtCancel.Text = "Requirement on hold" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dropped Requirement" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Wrong Entry" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Not Interested"
        '
        'lblCancel
        '
        Me.lblCancel.AutoSize = True
        Me.lblCancel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancel.Location = New System.Drawing.Point(38, 290)
        Me.lblCancel.Name = "lblCancel"
        Me.lblCancel.Size = New System.Drawing.Size(71, 16)
        Me.lblCancel.TabIndex = 684
        Me.lblCancel.Text = "Cancelled"
        '
        'txtLost
        '
        Me.txtLost.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLost.ForeColor = System.Drawing.Color.Black
        Me.txtLost.Location = New System.Drawing.Point(36, 215)
        Me.txtLost.Multiline = True
        Me.txtLost.Name = "txtLost"
        Me.txtLost.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLost.Size = New System.Drawing.Size(255, 72)
        Me.txtLost.TabIndex = 683
        Me.txtLost.Text = "No Product in segment" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "High Price" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "No Service Center"
        '
        'lblLost
        '
        Me.lblLost.AutoSize = True
        Me.lblLost.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLost.Location = New System.Drawing.Point(38, 196)
        Me.lblLost.Name = "lblLost"
        Me.lblLost.Size = New System.Drawing.Size(36, 16)
        Me.lblLost.TabIndex = 682
        Me.lblLost.Text = "Lost"
        '
        'lblBooked
        '
        Me.lblBooked.AutoSize = True
        Me.lblBooked.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBooked.Location = New System.Drawing.Point(33, 102)
        Me.lblBooked.Name = "lblBooked"
        Me.lblBooked.Size = New System.Drawing.Size(55, 16)
        Me.lblBooked.TabIndex = 681
        Me.lblBooked.Text = "Booked"
        '
        'txtBooked
        '
        Me.txtBooked.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBooked.ForeColor = System.Drawing.Color.Black
        Me.txtBooked.Location = New System.Drawing.Point(36, 121)
        Me.txtBooked.Multiline = True
        Me.txtBooked.Name = "txtBooked"
        Me.txtBooked.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBooked.Size = New System.Drawing.Size(255, 72)
        Me.txtBooked.TabIndex = 680
        Me.txtBooked.Text = "Existing Customer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Good Price" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Special Offer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Discount"
        '
        'btnNxtFinish
        '
        Me.btnNxtFinish.BackColor = System.Drawing.Color.Transparent
        Me.btnNxtFinish.BackgroundImage = My.Resources.Resources.next_gray
        Me.btnNxtFinish.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNxtFinish.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnNxtFinish.FlatAppearance.BorderSize = 0
        Me.btnNxtFinish.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNxtFinish.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNxtFinish.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNxtFinish.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNxtFinish.Location = New System.Drawing.Point(584, 520)
        Me.btnNxtFinish.Name = "btnNxtFinish"
        Me.btnNxtFinish.Size = New System.Drawing.Size(97, 30)
        Me.btnNxtFinish.TabIndex = 679
        Me.btnNxtFinish.Text = "Next"
        Me.btnNxtFinish.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnNxtFinish, "Next")
        Me.btnNxtFinish.UseVisualStyleBackColor = False
        '
        'btnPrevFT
        '
        Me.btnPrevFT.BackColor = System.Drawing.Color.Transparent
        Me.btnPrevFT.BackgroundImage = My.Resources.Resources.previous_gray
        Me.btnPrevFT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrevFT.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPrevFT.FlatAppearance.BorderSize = 0
        Me.btnPrevFT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnPrevFT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnPrevFT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevFT.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevFT.Location = New System.Drawing.Point(427, 520)
        Me.btnPrevFT.Name = "btnPrevFT"
        Me.btnPrevFT.Size = New System.Drawing.Size(151, 30)
        Me.btnPrevFT.TabIndex = 678
        Me.btnPrevFT.Text = "Previous"
        Me.btnPrevFT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnPrevFT, "Previous")
        Me.btnPrevFT.UseVisualStyleBackColor = False
        '
        'btnSkipStatus
        '
        Me.btnSkipStatus.BackColor = System.Drawing.Color.Transparent
        Me.btnSkipStatus.BackgroundImage = My.Resources.Resources.skip_gray
        Me.btnSkipStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSkipStatus.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnSkipStatus.FlatAppearance.BorderSize = 0
        Me.btnSkipStatus.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSkipStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSkipStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSkipStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSkipStatus.Location = New System.Drawing.Point(-5, 520)
        Me.btnSkipStatus.Name = "btnSkipStatus"
        Me.btnSkipStatus.Size = New System.Drawing.Size(102, 30)
        Me.btnSkipStatus.TabIndex = 677
        Me.btnSkipStatus.Text = "Skip"
        Me.btnSkipStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnSkipStatus, "Skip Wizard")
        Me.btnSkipStatus.UseVisualStyleBackColor = False
        '
        'tpFinish
        '
        Me.tpFinish.BackgroundImage = CType(resources.GetObject("tpFinish.BackgroundImage"), System.Drawing.Image)
        Me.tpFinish.Controls.Add(Me.lblThankYou)
        Me.tpFinish.Controls.Add(Me.btnPrevStatus)
        Me.tpFinish.Controls.Add(Me.btnFinish)
        Me.tpFinish.Controls.Add(Me.btnSkip)
        Me.tpFinish.Location = New System.Drawing.Point(4, 22)
        Me.tpFinish.Name = "tpFinish"
        Me.tpFinish.Size = New System.Drawing.Size(691, 592)
        Me.tpFinish.TabIndex = 7
        Me.tpFinish.Text = "Finish"
        Me.tpFinish.UseVisualStyleBackColor = True
        '
        'lblThankYou
        '
        Me.lblThankYou.BackColor = System.Drawing.Color.Transparent
        Me.lblThankYou.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThankYou.Location = New System.Drawing.Point(46, 148)
        Me.lblThankYou.Name = "lblThankYou"
        Me.lblThankYou.Size = New System.Drawing.Size(602, 238)
        Me.lblThankYou.TabIndex = 683
        Me.lblThankYou.Text = resources.GetString("lblThankYou.Text")
        '
        'btnPrevStatus
        '
        Me.btnPrevStatus.BackColor = System.Drawing.Color.Transparent
        Me.btnPrevStatus.BackgroundImage = My.Resources.Resources.previous_gray
        Me.btnPrevStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrevStatus.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPrevStatus.FlatAppearance.BorderSize = 0
        Me.btnPrevStatus.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnPrevStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnPrevStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevStatus.Location = New System.Drawing.Point(427, 520)
        Me.btnPrevStatus.Name = "btnPrevStatus"
        Me.btnPrevStatus.Size = New System.Drawing.Size(151, 30)
        Me.btnPrevStatus.TabIndex = 682
        Me.btnPrevStatus.Text = "Previous"
        Me.btnPrevStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnPrevStatus, "Previous")
        Me.btnPrevStatus.UseVisualStyleBackColor = False
        '
        'btnFinish
        '
        Me.btnFinish.BackColor = System.Drawing.Color.Transparent
        Me.btnFinish.BackgroundImage = My.Resources.Resources.finish_green_wizard
        Me.btnFinish.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnFinish.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFinish.FlatAppearance.BorderSize = 0
        Me.btnFinish.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFinish.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFinish.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinish.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinish.Location = New System.Drawing.Point(579, 520)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.Size = New System.Drawing.Size(129, 30)
        Me.btnFinish.TabIndex = 681
        Me.btnFinish.Text = "Finish"
        Me.btnFinish.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ttWizard.SetToolTip(Me.btnFinish, "Finish")
        Me.btnFinish.UseVisualStyleBackColor = False
        '
        'btnSkip
        '
        Me.btnSkip.BackColor = System.Drawing.Color.Transparent
        Me.btnSkip.BackgroundImage = My.Resources.Resources.skip_gray
        Me.btnSkip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSkip.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnSkip.FlatAppearance.BorderSize = 0
        Me.btnSkip.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSkip.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSkip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSkip.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSkip.Location = New System.Drawing.Point(-5, 520)
        Me.btnSkip.Name = "btnSkip"
        Me.btnSkip.Size = New System.Drawing.Size(102, 30)
        Me.btnSkip.TabIndex = 680
        Me.btnSkip.Text = "Skip"
        Me.btnSkip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttWizard.SetToolTip(Me.btnSkip, "Skip Wizard")
        Me.btnSkip.UseVisualStyleBackColor = False
        '
        'frmWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(693, 569)
        Me.Controls.Add(Me.tcWizard)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWizard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Startup Wizard"
        Me.tcWizard.ResumeLayout(False)
        Me.tpIntro.ResumeLayout(False)
        Me.tpIntro.PerformLayout()
        Me.tpEmployee.ResumeLayout(False)
        Me.tpEmployee.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.pbEmp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpTeam.ResumeLayout(False)
        Me.tpTeam.PerformLayout()
        CType(Me.ugbTeam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbTeam.ResumeLayout(False)
        Me.ugbTeam.PerformLayout()
        CType(Me.pbTeam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpProduct.ResumeLayout(False)
        Me.tpProduct.PerformLayout()
        CType(Me.ugbProduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbProduct.ResumeLayout(False)
        Me.ugbProduct.PerformLayout()
        CType(Me.pbProduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpRegion.ResumeLayout(False)
        Me.tpRegion.PerformLayout()
        CType(Me.ugbRegion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbRegion.ResumeLayout(False)
        Me.ugbRegion.PerformLayout()
        CType(Me.pbRegion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpFollowup.ResumeLayout(False)
        Me.tpFollowup.PerformLayout()
        CType(Me.ugbFollowup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbFollowup.ResumeLayout(False)
        Me.ugbFollowup.PerformLayout()
        CType(Me.pbFollowup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpStatus.ResumeLayout(False)
        Me.tpStatus.PerformLayout()
        CType(Me.ugbStsDet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbStsDet.ResumeLayout(False)
        Me.ugbStsDet.PerformLayout()
        CType(Me.pbStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpFinish.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
