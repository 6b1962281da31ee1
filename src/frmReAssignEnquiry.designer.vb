<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReAssignEnquiry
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboEmpolyeeFrom = New System.Windows.Forms.ComboBox()
        Me.grdEnquiry = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboEmployeeTo = New System.Windows.Forms.ComboBox()
        Me.txtReason = New System.Windows.Forms.TextBox()
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.btnRefreshToEmployee = New System.Windows.Forms.Button()
        Me.btnAddToEmployee = New System.Windows.Forms.Button()
        Me.btnRefreshFromEmployee = New System.Windows.Forms.Button()
        Me.btnAddFromEmployee = New System.Windows.Forms.Button()
        Me.chkExEmployee = New System.Windows.Forms.CheckBox()
        Me.tooltipReAssign = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkbxSelectAll = New System.Windows.Forms.CheckBox()
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblQuoDet = New System.Windows.Forms.Label()
        Me.lblOrgange = New System.Windows.Forms.Label()
        Me.lblEmp = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.lblQuo = New System.Windows.Forms.Label()
        Me.btnPrev = New System.Windows.Forms.Button()
        CType(Me.grdEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(33, 107)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(199, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select employee to re assign enquiries *"
        '
        'cboEmpolyeeFrom
        '
        Me.cboEmpolyeeFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmpolyeeFrom.ForeColor = System.Drawing.Color.Black
        Me.cboEmpolyeeFrom.FormattingEnabled = True
        Me.cboEmpolyeeFrom.Location = New System.Drawing.Point(288, 104)
        Me.cboEmpolyeeFrom.Name = "cboEmpolyeeFrom"
        Me.cboEmpolyeeFrom.Size = New System.Drawing.Size(210, 21)
        Me.cboEmpolyeeFrom.TabIndex = 1
        Me.tooltipReAssign.SetToolTip(Me.cboEmpolyeeFrom, "Select Employee")
        '
        'grdEnquiry
        '
        Me.grdEnquiry.AllowUserToAddRows = False
        Me.grdEnquiry.AllowUserToDeleteRows = False
        Me.grdEnquiry.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEnquiry.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdEnquiry.BackgroundColor = System.Drawing.Color.White
        Me.grdEnquiry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdEnquiry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdEnquiry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdEnquiry.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.grdEnquiry.EnableHeadersVisualStyles = False
        Me.grdEnquiry.GridColor = System.Drawing.Color.Gray
        Me.grdEnquiry.Location = New System.Drawing.Point(33, 152)
        Me.grdEnquiry.MultiSelect = False
        Me.grdEnquiry.Name = "grdEnquiry"
        Me.grdEnquiry.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEnquiry.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdEnquiry.RowTemplate.Height = 18
        Me.grdEnquiry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdEnquiry.Size = New System.Drawing.Size(708, 360)
        Me.grdEnquiry.TabIndex = 2
        Me.grdEnquiry.TabStop = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Select"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 705
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(33, 534)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Assigned To *"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(33, 561)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Reason For Reassigning "
        '
        'cboEmployeeTo
        '
        Me.cboEmployeeTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmployeeTo.ForeColor = System.Drawing.Color.Black
        Me.cboEmployeeTo.FormattingEnabled = True
        Me.cboEmployeeTo.Location = New System.Drawing.Point(186, 530)
        Me.cboEmployeeTo.Name = "cboEmployeeTo"
        Me.cboEmployeeTo.Size = New System.Drawing.Size(210, 21)
        Me.cboEmployeeTo.TabIndex = 4
        Me.tooltipReAssign.SetToolTip(Me.cboEmployeeTo, "Select Employee")
        '
        'txtReason
        '
        Me.txtReason.ForeColor = System.Drawing.Color.Black
        Me.txtReason.Location = New System.Drawing.Point(186, 558)
        Me.txtReason.MaxLength = 50
        Me.txtReason.Multiline = True
        Me.txtReason.Name = "txtReason"
        Me.txtReason.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtReason.Size = New System.Drawing.Size(210, 72)
        Me.txtReason.TabIndex = 7
        Me.tooltipReAssign.SetToolTip(Me.txtReason, "Enter Reason")
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator4, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(787, 36)
        Me.TlStrip.TabIndex = 26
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
        Me.ToolStripSeparator1.Visible = False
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
        Me.ToolStripSeparator4.Visible = False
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
        'btnRefreshToEmployee
        '
        Me.btnRefreshToEmployee.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshToEmployee.Location = New System.Drawing.Point(454, 530)
        Me.btnRefreshToEmployee.Name = "btnRefreshToEmployee"
        Me.btnRefreshToEmployee.Size = New System.Drawing.Size(30, 22)
        Me.btnRefreshToEmployee.TabIndex = 6
        Me.btnRefreshToEmployee.Text = "R"
        Me.tooltipReAssign.SetToolTip(Me.btnRefreshToEmployee, "Refresh Employee List")
        Me.btnRefreshToEmployee.UseVisualStyleBackColor = True
        '
        'btnAddToEmployee
        '
        Me.btnAddToEmployee.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddToEmployee.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddToEmployee.Location = New System.Drawing.Point(422, 531)
        Me.btnAddToEmployee.Name = "btnAddToEmployee"
        Me.btnAddToEmployee.Size = New System.Drawing.Size(30, 22)
        Me.btnAddToEmployee.TabIndex = 5
        Me.btnAddToEmployee.Text = "+"
        Me.tooltipReAssign.SetToolTip(Me.btnAddToEmployee, "Add Employee")
        Me.btnAddToEmployee.UseVisualStyleBackColor = True
        '
        'btnRefreshFromEmployee
        '
        Me.btnRefreshFromEmployee.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshFromEmployee.Location = New System.Drawing.Point(556, 105)
        Me.btnRefreshFromEmployee.Name = "btnRefreshFromEmployee"
        Me.btnRefreshFromEmployee.Size = New System.Drawing.Size(30, 21)
        Me.btnRefreshFromEmployee.TabIndex = 3
        Me.btnRefreshFromEmployee.Text = "R"
        Me.tooltipReAssign.SetToolTip(Me.btnRefreshFromEmployee, "Refresh Employee List")
        Me.btnRefreshFromEmployee.UseVisualStyleBackColor = True
        '
        'btnAddFromEmployee
        '
        Me.btnAddFromEmployee.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddFromEmployee.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddFromEmployee.Location = New System.Drawing.Point(524, 105)
        Me.btnAddFromEmployee.Name = "btnAddFromEmployee"
        Me.btnAddFromEmployee.Size = New System.Drawing.Size(30, 21)
        Me.btnAddFromEmployee.TabIndex = 2
        Me.btnAddFromEmployee.Text = "+"
        Me.tooltipReAssign.SetToolTip(Me.btnAddFromEmployee, "Add Employee")
        Me.btnAddFromEmployee.UseVisualStyleBackColor = True
        '
        'chkExEmployee
        '
        Me.chkExEmployee.AutoSize = True
        Me.chkExEmployee.BackColor = System.Drawing.Color.Transparent
        Me.chkExEmployee.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExEmployee.Location = New System.Drawing.Point(592, 106)
        Me.chkExEmployee.Name = "chkExEmployee"
        Me.chkExEmployee.Size = New System.Drawing.Size(126, 17)
        Me.chkExEmployee.TabIndex = 4
        Me.chkExEmployee.Text = "Include Ex-Employee"
        Me.tooltipReAssign.SetToolTip(Me.chkExEmployee, "Show Ex-Employee in List.")
        Me.chkExEmployee.UseVisualStyleBackColor = False
        '
        'tooltipReAssign
        '
        Me.tooltipReAssign.ForeColor = System.Drawing.Color.Black
        '
        'chkbxSelectAll
        '
        Me.chkbxSelectAll.AutoSize = True
        Me.chkbxSelectAll.BackColor = System.Drawing.Color.Transparent
        Me.chkbxSelectAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbxSelectAll.ForeColor = System.Drawing.Color.Black
        Me.chkbxSelectAll.Location = New System.Drawing.Point(33, 133)
        Me.chkbxSelectAll.Name = "chkbxSelectAll"
        Me.chkbxSelectAll.Size = New System.Drawing.Size(69, 17)
        Me.chkbxSelectAll.TabIndex = 119
        Me.chkbxSelectAll.Text = "Select All"
        Me.chkbxSelectAll.UseVisualStyleBackColor = False
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'ugbDetails
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance1
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Me.ugbDetails.Controls.Add(Me.Label28)
        Me.ugbDetails.Controls.Add(Me.lblQuoDet)
        Me.ugbDetails.Controls.Add(Me.lblOrgange)
        Me.ugbDetails.Controls.Add(Me.lblEmp)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblQuo)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance2
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftOutsideBorder
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(787, 58)
        Me.ugbDetails.TabIndex = 677
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(757, 28)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(133, 18)
        Me.Label28.TabIndex = 671
        Me.Label28.Text = "Sample User"
        Me.Label28.Visible = False
        '
        'lblQuoDet
        '
        Me.lblQuoDet.AutoSize = True
        Me.lblQuoDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuoDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblQuoDet.Location = New System.Drawing.Point(167, 11)
        Me.lblQuoDet.Name = "lblQuoDet"
        Me.lblQuoDet.Size = New System.Drawing.Size(118, 32)
        Me.lblQuoDet.TabIndex = 670
        Me.lblQuoDet.Text = "Enquiry"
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
        'lblQuo
        '
        Me.lblQuo.AutoSize = True
        Me.lblQuo.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuo.ForeColor = System.Drawing.Color.Black
        Me.lblQuo.Location = New System.Drawing.Point(27, 11)
        Me.lblQuo.Name = "lblQuo"
        Me.lblQuo.Size = New System.Drawing.Size(149, 32)
        Me.lblQuo.TabIndex = 664
        Me.lblQuo.Text = "Re-Assign"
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
        'frmReAssignEnquiry
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.chkbxSelectAll)
        Me.Controls.Add(Me.chkExEmployee)
        Me.Controls.Add(Me.btnRefreshFromEmployee)
        Me.Controls.Add(Me.btnAddFromEmployee)
        Me.Controls.Add(Me.btnRefreshToEmployee)
        Me.Controls.Add(Me.btnAddToEmployee)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.txtReason)
        Me.Controls.Add(Me.cboEmployeeTo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.grdEnquiry)
        Me.Controls.Add(Me.cboEmpolyeeFrom)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmReAssignEnquiry"
        Me.ShowInTaskbar = False
        Me.Text = "Re-Assign Enquiry"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grdEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboEmpolyeeFrom As System.Windows.Forms.ComboBox
    Friend WithEvents grdEnquiry As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboEmployeeTo As System.Windows.Forms.ComboBox
    Friend WithEvents txtReason As System.Windows.Forms.TextBox
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRefreshToEmployee As System.Windows.Forms.Button
    Friend WithEvents btnAddToEmployee As System.Windows.Forms.Button
    Friend WithEvents btnRefreshFromEmployee As System.Windows.Forms.Button
    Friend WithEvents btnAddFromEmployee As System.Windows.Forms.Button
    Friend WithEvents chkExEmployee As System.Windows.Forms.CheckBox
    Friend WithEvents tooltipReAssign As System.Windows.Forms.ToolTip
    Friend WithEvents chkbxSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblQuoDet As System.Windows.Forms.Label
    Friend WithEvents lblOrgange As System.Windows.Forms.Label
    Friend WithEvents lblEmp As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblQuo As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
End Class
