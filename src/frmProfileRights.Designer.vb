<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProfileRights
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grdProfileName = New System.Windows.Forms.DataGridView()
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblProfileName = New System.Windows.Forms.Label()
        Me.txtProfile = New System.Windows.Forms.TextBox()
        Me.chkView = New System.Windows.Forms.CheckBox()
        Me.chkAdd = New System.Windows.Forms.CheckBox()
        Me.chkModify = New System.Windows.Forms.CheckBox()
        Me.chkDelete = New System.Windows.Forms.CheckBox()
        Me.chkPrint = New System.Windows.Forms.CheckBox()
        Me.chkCanCancel = New System.Windows.Forms.CheckBox()
        Me.grdProfileDetails = New System.Windows.Forms.DataGridView()
        Me.tooltipProfRights = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkcanExport = New System.Windows.Forms.CheckBox()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblProDet = New System.Windows.Forms.Label()
        Me.lblOrgange = New System.Windows.Forms.Label()
        Me.lblEmp = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.lblEmo = New System.Windows.Forms.Label()
        Me.btnPrev = New System.Windows.Forms.Button()
        CType(Me.grdProfileName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        CType(Me.grdProfileDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdProfileName
        '
        Me.grdProfileName.AllowUserToAddRows = False
        Me.grdProfileName.AllowUserToDeleteRows = False
        Me.grdProfileName.AllowUserToResizeColumns = False
        Me.grdProfileName.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProfileName.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdProfileName.BackgroundColor = System.Drawing.Color.White
        Me.grdProfileName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdProfileName.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdProfileName.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProfileName.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdProfileName.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProfileName.EnableHeadersVisualStyles = False
        Me.grdProfileName.GridColor = System.Drawing.Color.Gray
        Me.grdProfileName.Location = New System.Drawing.Point(33, 102)
        Me.grdProfileName.MultiSelect = False
        Me.grdProfileName.Name = "grdProfileName"
        Me.grdProfileName.ReadOnly = True
        Me.grdProfileName.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProfileName.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdProfileName.RowTemplate.Height = 18
        Me.grdProfileName.Size = New System.Drawing.Size(932, 105)
        Me.grdProfileName.TabIndex = 0
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator4, Me.btnDelete, Me.ToolStripSeparator7, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(965, 36)
        Me.TlStrip.TabIndex = 23
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnNew
        '
        Me.btnNew.Image = My.Resources.Resources._New
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(32, 33)
        Me.btnNew.Text = "New"
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 36)
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(35, 33)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 36)
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.Delete
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(42, 33)
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 36)
        Me.ToolStripSeparator7.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Image = My.Resources.Resources.close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 33)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(37, 238)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(813, 23)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Profile Rights"
        '
        'lblProfileName
        '
        Me.lblProfileName.AutoSize = True
        Me.lblProfileName.BackColor = System.Drawing.Color.Transparent
        Me.lblProfileName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileName.Location = New System.Drawing.Point(359, 215)
        Me.lblProfileName.Name = "lblProfileName"
        Me.lblProfileName.Size = New System.Drawing.Size(76, 13)
        Me.lblProfileName.TabIndex = 27
        Me.lblProfileName.Text = "Profile Name *"
        '
        'txtProfile
        '
        Me.txtProfile.ForeColor = System.Drawing.Color.Black
        Me.txtProfile.Location = New System.Drawing.Point(451, 211)
        Me.txtProfile.MaxLength = 15
        Me.txtProfile.Name = "txtProfile"
        Me.txtProfile.Size = New System.Drawing.Size(162, 21)
        Me.txtProfile.TabIndex = 1
        Me.tooltipProfRights.SetToolTip(Me.txtProfile, "Enter Profile Name")
        '
        'chkView
        '
        Me.chkView.BackColor = System.Drawing.Color.Transparent
        Me.chkView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkView.Location = New System.Drawing.Point(244, 237)
        Me.chkView.Name = "chkView"
        Me.chkView.Size = New System.Drawing.Size(83, 16)
        Me.chkView.TabIndex = 32
        Me.chkView.Text = "Select All"
        Me.tooltipProfRights.SetToolTip(Me.chkView, "Select / Unselect All")
        Me.chkView.UseVisualStyleBackColor = False
        '
        'chkAdd
        '
        Me.chkAdd.BackColor = System.Drawing.Color.Transparent
        Me.chkAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdd.Location = New System.Drawing.Point(346, 237)
        Me.chkAdd.Name = "chkAdd"
        Me.chkAdd.Size = New System.Drawing.Size(82, 16)
        Me.chkAdd.TabIndex = 33
        Me.chkAdd.Text = "Select All"
        Me.tooltipProfRights.SetToolTip(Me.chkAdd, "Select / Unselect All")
        Me.chkAdd.UseVisualStyleBackColor = False
        '
        'chkModify
        '
        Me.chkModify.BackColor = System.Drawing.Color.Transparent
        Me.chkModify.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkModify.Location = New System.Drawing.Point(438, 237)
        Me.chkModify.Name = "chkModify"
        Me.chkModify.Size = New System.Drawing.Size(94, 16)
        Me.chkModify.TabIndex = 34
        Me.chkModify.Text = "Select All"
        Me.tooltipProfRights.SetToolTip(Me.chkModify, "Select / Unselect All")
        Me.chkModify.UseVisualStyleBackColor = False
        '
        'chkDelete
        '
        Me.chkDelete.BackColor = System.Drawing.Color.Transparent
        Me.chkDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDelete.Location = New System.Drawing.Point(536, 237)
        Me.chkDelete.Name = "chkDelete"
        Me.chkDelete.Size = New System.Drawing.Size(100, 16)
        Me.chkDelete.TabIndex = 29
        Me.chkDelete.Text = "Select All"
        Me.tooltipProfRights.SetToolTip(Me.chkDelete, "Select / Unselect All")
        Me.chkDelete.UseVisualStyleBackColor = False
        '
        'chkPrint
        '
        Me.chkPrint.BackColor = System.Drawing.Color.Transparent
        Me.chkPrint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrint.Location = New System.Drawing.Point(641, 237)
        Me.chkPrint.Name = "chkPrint"
        Me.chkPrint.Size = New System.Drawing.Size(88, 16)
        Me.chkPrint.TabIndex = 30
        Me.chkPrint.Text = "Select All"
        Me.tooltipProfRights.SetToolTip(Me.chkPrint, "Select / Unselect All")
        Me.chkPrint.UseVisualStyleBackColor = False
        '
        'chkCanCancel
        '
        Me.chkCanCancel.BackColor = System.Drawing.Color.Transparent
        Me.chkCanCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCanCancel.Location = New System.Drawing.Point(752, 237)
        Me.chkCanCancel.Name = "chkCanCancel"
        Me.chkCanCancel.Size = New System.Drawing.Size(98, 16)
        Me.chkCanCancel.TabIndex = 31
        Me.chkCanCancel.Text = "Select All"
        Me.tooltipProfRights.SetToolTip(Me.chkCanCancel, "Select / Unselect All")
        Me.chkCanCancel.UseVisualStyleBackColor = False
        '
        'grdProfileDetails
        '
        Me.grdProfileDetails.AllowUserToAddRows = False
        Me.grdProfileDetails.AllowUserToDeleteRows = False
        Me.grdProfileDetails.AllowUserToResizeColumns = False
        Me.grdProfileDetails.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProfileDetails.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdProfileDetails.BackgroundColor = System.Drawing.Color.White
        Me.grdProfileDetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdProfileDetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdProfileDetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProfileDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdProfileDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProfileDetails.EnableHeadersVisualStyles = False
        Me.grdProfileDetails.GridColor = System.Drawing.Color.Gray
        Me.grdProfileDetails.Location = New System.Drawing.Point(33, 255)
        Me.grdProfileDetails.MultiSelect = False
        Me.grdProfileDetails.Name = "grdProfileDetails"
        Me.grdProfileDetails.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProfileDetails.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdProfileDetails.RowTemplate.Height = 20
        Me.grdProfileDetails.Size = New System.Drawing.Size(932, 401)
        Me.grdProfileDetails.TabIndex = 35
        '
        'tooltipProfRights
        '
        Me.tooltipProfRights.ForeColor = System.Drawing.Color.Black
        '
        'chkcanExport
        '
        Me.chkcanExport.BackColor = System.Drawing.Color.Transparent
        Me.chkcanExport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkcanExport.Location = New System.Drawing.Point(841, 238)
        Me.chkcanExport.Name = "chkcanExport"
        Me.chkcanExport.Size = New System.Drawing.Size(98, 16)
        Me.chkcanExport.TabIndex = 36
        Me.chkcanExport.Text = "Select All"
        Me.tooltipProfRights.SetToolTip(Me.chkcanExport, "Select / Unselect All")
        Me.chkcanExport.UseVisualStyleBackColor = False
        '
        'ugbDetails
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance1
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Me.ugbDetails.Controls.Add(Me.Label3)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblOrgange)
        Me.ugbDetails.Controls.Add(Me.lblEmp)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance2
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftOutsideBorder
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(965, 58)
        Me.ugbDetails.TabIndex = 666
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(757, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 18)
        Me.Label3.TabIndex = 671
        Me.Label3.Text = "Jane Doe"
        Me.Label3.Visible = False
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(126, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(100, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Rights"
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
        'lblEmp
        '
        Me.lblEmp.AutoSize = True
        Me.lblEmp.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmp.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblEmp.Location = New System.Drawing.Point(811, 25)
        Me.lblEmp.Name = "lblEmp"
        Me.lblEmp.Size = New System.Drawing.Size(0, 18)
        Me.lblEmp.TabIndex = 663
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
        Me.lblEmo.Location = New System.Drawing.Point(34, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(99, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Profile"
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
        'frmProfileRights
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.chkcanExport)
        Me.Controls.Add(Me.grdProfileDetails)
        Me.Controls.Add(Me.chkView)
        Me.Controls.Add(Me.chkAdd)
        Me.Controls.Add(Me.chkModify)
        Me.Controls.Add(Me.chkDelete)
        Me.Controls.Add(Me.chkPrint)
        Me.Controls.Add(Me.chkCanCancel)
        Me.Controls.Add(Me.txtProfile)
        Me.Controls.Add(Me.lblProfileName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.grdProfileName)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmProfileRights"
        Me.Text = "Profile Rights"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grdProfileName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.grdProfileDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdProfileName As System.Windows.Forms.DataGridView
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblProfileName As System.Windows.Forms.Label
    Friend WithEvents txtProfile As System.Windows.Forms.TextBox
    Friend WithEvents chkView As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdd As System.Windows.Forms.CheckBox
    Friend WithEvents chkModify As System.Windows.Forms.CheckBox
    Friend WithEvents chkDelete As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrint As System.Windows.Forms.CheckBox
    Friend WithEvents chkCanCancel As System.Windows.Forms.CheckBox
    Friend WithEvents grdProfileDetails As System.Windows.Forms.DataGridView
    Friend WithEvents tooltipProfRights As System.Windows.Forms.ToolTip
    Friend WithEvents chkcanExport As System.Windows.Forms.CheckBox
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblOrgange As System.Windows.Forms.Label
    Friend WithEvents lblEmp As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
End Class
