<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUploadEnquiry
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
        Dim appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.btnuploadformat = New System.Windows.Forms.ToolStripButton
        Me.grdEnquiry = New System.Windows.Forms.DataGridView
        Me.btnImport = New System.Windows.Forms.Button
        Me.txtSelectFileName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblWarning = New System.Windows.Forms.Label
        Me.tooltipUpload = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtLastRowNumber = New System.Windows.Forms.TextBox
        Me.rdbtnAuto = New System.Windows.Forms.RadioButton
        Me.rdbtnLastRow = New System.Windows.Forms.RadioButton
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboEmployee = New System.Windows.Forms.ComboBox
        Me.btnUpload = New System.Windows.Forms.Button
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.lblQuoDet = New System.Windows.Forms.Label
        Me.lblOrgange = New System.Windows.Forms.Label
        Me.lblEmp = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblQuo = New System.Windows.Forms.Label
        Me.btnPrev = New System.Windows.Forms.Button
        Me.btnuploadsample = New System.Windows.Forms.Button
        Me.Tmrupload = New System.Windows.Forms.Timer(Me.components)
        Me.lbluploadingstatus = New System.Windows.Forms.Label
        Me.TlStrip.SuspendLayout()
        CType(Me.grdEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator4, Me.btnClose, Me.btnuploadformat})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(989, 36)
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
        'btnuploadformat
        '
        Me.btnuploadformat.Image = My.Resources.Resources.excel
        Me.btnuploadformat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnuploadformat.Name = "btnuploadformat"
        Me.btnuploadformat.Size = New System.Drawing.Size(81, 33)
        Me.btnuploadformat.Text = "Upload Format"
        Me.btnuploadformat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnuploadformat.ToolTipText = "Excel upload sample"
        '
        'grdEnquiry
        '
        Me.grdEnquiry.AllowUserToAddRows = False
        Me.grdEnquiry.AllowUserToDeleteRows = False
        Me.grdEnquiry.AllowUserToResizeRows = False
        dataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        dataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEnquiry.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1
        Me.grdEnquiry.BackgroundColor = System.Drawing.Color.White
        Me.grdEnquiry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdEnquiry.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdEnquiry.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        dataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        dataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        dataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        dataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdEnquiry.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle2
        Me.grdEnquiry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdEnquiry.EnableHeadersVisualStyles = False
        Me.grdEnquiry.GridColor = System.Drawing.Color.Gray
        Me.grdEnquiry.Location = New System.Drawing.Point(33, 180)
        Me.grdEnquiry.MultiSelect = False
        Me.grdEnquiry.Name = "grdEnquiry"
        Me.grdEnquiry.ReadOnly = True
        Me.grdEnquiry.RowHeadersVisible = False
        dataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        dataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        dataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        dataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEnquiry.RowsDefaultCellStyle = dataGridViewCellStyle3
        Me.grdEnquiry.RowTemplate.Height = 18
        Me.grdEnquiry.Size = New System.Drawing.Size(956, 441)
        Me.grdEnquiry.TabIndex = 25
        '
        'btnImport
        '
        Me.btnImport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImport.Location = New System.Drawing.Point(502, 97)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(31, 23)
        Me.btnImport.TabIndex = 1
        Me.btnImport.Text = "..."
        Me.tooltipUpload.SetToolTip(Me.btnImport, "Browse")
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'txtSelectFileName
        '
        Me.txtSelectFileName.BackColor = System.Drawing.Color.White
        Me.txtSelectFileName.ForeColor = System.Drawing.Color.Black
        Me.txtSelectFileName.Location = New System.Drawing.Point(88, 99)
        Me.txtSelectFileName.Name = "txtSelectFileName"
        Me.txtSelectFileName.ReadOnly = True
        Me.txtSelectFileName.Size = New System.Drawing.Size(410, 21)
        Me.txtSelectFileName.TabIndex = 29
        Me.tooltipUpload.SetToolTip(Me.txtSelectFileName, "File Name")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(33, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "File Name"
        '
        'lblWarning
        '
        Me.lblWarning.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarning.ForeColor = System.Drawing.Color.Maroon
        Me.lblWarning.Location = New System.Drawing.Point(33, 636)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(951, 49)
        Me.lblWarning.TabIndex = 30
        Me.lblWarning.Text = "Warning"
        '
        'tooltipUpload
        '
        Me.tooltipUpload.ForeColor = System.Drawing.Color.Black
        '
        'txtLastRowNumber
        '
        Me.txtLastRowNumber.BackColor = System.Drawing.Color.White
        Me.txtLastRowNumber.ForeColor = System.Drawing.Color.Black
        Me.txtLastRowNumber.Location = New System.Drawing.Point(177, 127)
        Me.txtLastRowNumber.Name = "txtLastRowNumber"
        Me.txtLastRowNumber.Size = New System.Drawing.Size(59, 21)
        Me.txtLastRowNumber.TabIndex = 4
        Me.tooltipUpload.SetToolTip(Me.txtLastRowNumber, "Enter last row")
        '
        'rdbtnAuto
        '
        Me.rdbtnAuto.AutoSize = True
        Me.rdbtnAuto.BackColor = System.Drawing.Color.Transparent
        Me.rdbtnAuto.Location = New System.Drawing.Point(38, 128)
        Me.rdbtnAuto.Name = "rdbtnAuto"
        Me.rdbtnAuto.Size = New System.Drawing.Size(48, 17)
        Me.rdbtnAuto.TabIndex = 2
        Me.rdbtnAuto.TabStop = True
        Me.rdbtnAuto.Text = "Auto"
        Me.rdbtnAuto.UseVisualStyleBackColor = False
        '
        'rdbtnLastRow
        '
        Me.rdbtnLastRow.AutoSize = True
        Me.rdbtnLastRow.BackColor = System.Drawing.Color.Transparent
        Me.rdbtnLastRow.Location = New System.Drawing.Point(97, 128)
        Me.rdbtnLastRow.Name = "rdbtnLastRow"
        Me.rdbtnLastRow.Size = New System.Drawing.Size(69, 17)
        Me.rdbtnLastRow.TabIndex = 3
        Me.rdbtnLastRow.TabStop = True
        Me.rdbtnLastRow.Text = "Last Row"
        Me.rdbtnLastRow.UseVisualStyleBackColor = False
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(33, 158)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 13)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Assign To Employee"
        '
        'cboEmployee
        '
        Me.cboEmployee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmployee.ForeColor = System.Drawing.Color.Black
        Me.cboEmployee.FormattingEnabled = True
        Me.cboEmployee.Location = New System.Drawing.Point(177, 155)
        Me.cboEmployee.Name = "cboEmployee"
        Me.cboEmployee.Size = New System.Drawing.Size(203, 21)
        Me.cboEmployee.TabIndex = 5
        '
        'btnUpload
        '
        Me.btnUpload.Location = New System.Drawing.Point(384, 154)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(75, 23)
        Me.btnUpload.TabIndex = 6
        Me.btnUpload.Text = "Upload"
        Me.btnUpload.UseVisualStyleBackColor = True
        '
        'ugbDetails
        '
        appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = appearance7
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Me.ugbDetails.Controls.Add(Me.Label28)
        Me.ugbDetails.Controls.Add(Me.lblQuoDet)
        Me.ugbDetails.Controls.Add(Me.lblOrgange)
        Me.ugbDetails.Controls.Add(Me.lblEmp)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblQuo)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = appearance8
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftTop
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(989, 58)
        Me.ugbDetails.TabIndex = 675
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
        Me.Label28.Text = "Sample Employee"
        Me.Label28.Visible = False
        '
        'lblQuoDet
        '
        Me.lblQuoDet.AutoSize = True
        Me.lblQuoDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuoDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblQuoDet.Location = New System.Drawing.Point(129, 11)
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
        Me.lblQuo.Size = New System.Drawing.Size(108, 32)
        Me.lblQuo.TabIndex = 664
        Me.lblQuo.Text = "Upload"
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
        'btnuploadsample
        '
        Me.btnuploadsample.Location = New System.Drawing.Point(602, 99)
        Me.btnuploadsample.Name = "btnuploadsample"
        Me.btnuploadsample.Size = New System.Drawing.Size(101, 27)
        Me.btnuploadsample.TabIndex = 676
        Me.btnuploadsample.Text = "Upload Sample"
        Me.btnuploadsample.UseVisualStyleBackColor = True
        Me.btnuploadsample.Visible = False
        '
        'Tmrupload
        '
        Me.Tmrupload.Interval = 2000
        '
        'lbluploadingstatus
        '
        Me.lbluploadingstatus.AutoEllipsis = True
        Me.lbluploadingstatus.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbluploadingstatus.ForeColor = System.Drawing.Color.Red
        Me.lbluploadingstatus.Location = New System.Drawing.Point(654, 155)
        Me.lbluploadingstatus.Name = "lbluploadingstatus"
        Me.lbluploadingstatus.Size = New System.Drawing.Size(323, 21)
        Me.lbluploadingstatus.TabIndex = 677
        Me.lbluploadingstatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbluploadingstatus.Visible = False
        '
        'frmUploadEnquiry
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.lbluploadingstatus)
        Me.Controls.Add(Me.btnuploadsample)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.btnUpload)
        Me.Controls.Add(Me.cboEmployee)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtLastRowNumber)
        Me.Controls.Add(Me.rdbtnLastRow)
        Me.Controls.Add(Me.rdbtnAuto)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me.txtSelectFileName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.grdEnquiry)
        Me.Controls.Add(Me.btnImport)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmUploadEnquiry"
        Me.ShowInTaskbar = False
        Me.Text = "Upload Enquiry"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.grdEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdEnquiry As System.Windows.Forms.DataGridView
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents txtSelectFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents tooltipUpload As System.Windows.Forms.ToolTip
    Friend WithEvents rdbtnAuto As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnLastRow As System.Windows.Forms.RadioButton
    Friend WithEvents txtLastRowNumber As System.Windows.Forms.TextBox
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents cboEmployee As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblQuoDet As System.Windows.Forms.Label
    Friend WithEvents lblOrgange As System.Windows.Forms.Label
    Friend WithEvents lblEmp As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblQuo As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents btnuploadsample As System.Windows.Forms.Button
    Friend WithEvents Tmrupload As System.Windows.Forms.Timer
    Friend WithEvents btnuploadformat As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbluploadingstatus As System.Windows.Forms.Label
End Class
