<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuotationTax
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.chklstboxProduct = New System.Windows.Forms.CheckedListBox
        Me.txtTDAmount = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtTDTaxAmount = New System.Windows.Forms.TextBox
        Me.cboTax = New System.Windows.Forms.ComboBox
        Me.txtTDItems = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblGrsAmt = New System.Windows.Forms.Label
        Me.txtTaxDTotalAmount = New System.Windows.Forms.TextBox
        Me.txtTDPercentage = New System.Windows.Forms.TextBox
        Me.lblSign = New System.Windows.Forms.Label
        Me.txtTaxDGrossAmount = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.grdtax = New System.Windows.Forms.DataGridView
        Me.lblLine = New System.Windows.Forms.Label
        Me.lblFinalAmount = New System.Windows.Forms.Label
        Me.lblTax = New System.Windows.Forms.Label
        Me.txtTaxAmount = New System.Windows.Forms.TextBox
        Me.btnRefresh_Tax = New System.Windows.Forms.Button
        Me.btnAddTax = New System.Windows.Forms.Button
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TlStrip.SuspendLayout()
        CType(Me.grdtax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chklstboxProduct
        '
        Me.chklstboxProduct.CheckOnClick = True
        Me.chklstboxProduct.ForeColor = System.Drawing.Color.Black
        Me.chklstboxProduct.FormattingEnabled = True
        Me.chklstboxProduct.Location = New System.Drawing.Point(297, 305)
        Me.chklstboxProduct.Name = "chklstboxProduct"
        Me.chklstboxProduct.Size = New System.Drawing.Size(149, 132)
        Me.chklstboxProduct.TabIndex = 7
        '
        'txtTDAmount
        '
        Me.txtTDAmount.BackColor = System.Drawing.Color.White
        Me.txtTDAmount.ForeColor = System.Drawing.Color.Black
        Me.txtTDAmount.Location = New System.Drawing.Point(132, 417)
        Me.txtTDAmount.MaxLength = 8
        Me.txtTDAmount.Name = "txtTDAmount"
        Me.txtTDAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtTDAmount.TabIndex = 6
        Me.txtTDAmount.TabStop = False
        Me.txtTDAmount.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(33, 425)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Tax Amount *"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(33, 395)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Percentage"
        '
        'txtTDTaxAmount
        '
        Me.txtTDTaxAmount.BackColor = System.Drawing.Color.White
        Me.txtTDTaxAmount.ForeColor = System.Drawing.Color.Black
        Me.txtTDTaxAmount.Location = New System.Drawing.Point(132, 333)
        Me.txtTDTaxAmount.MaxLength = 8
        Me.txtTDTaxAmount.Name = "txtTDTaxAmount"
        Me.txtTDTaxAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtTDTaxAmount.TabIndex = 1
        Me.txtTDTaxAmount.TabStop = False
        Me.txtTDTaxAmount.Text = "0"
        '
        'cboTax
        '
        Me.cboTax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTax.ForeColor = System.Drawing.Color.Black
        Me.cboTax.FormattingEnabled = True
        Me.cboTax.Location = New System.Drawing.Point(132, 361)
        Me.cboTax.Name = "cboTax"
        Me.cboTax.Size = New System.Drawing.Size(100, 21)
        Me.cboTax.TabIndex = 2
        '
        'txtTDItems
        '
        Me.txtTDItems.ForeColor = System.Drawing.Color.Black
        Me.txtTDItems.Location = New System.Drawing.Point(132, 305)
        Me.txtTDItems.Name = "txtTDItems"
        Me.txtTDItems.ReadOnly = True
        Me.txtTDItems.Size = New System.Drawing.Size(100, 21)
        Me.txtTDItems.TabIndex = 23
        Me.txtTDItems.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(33, 365)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Tax *"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(33, 335)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Taxable Amount *"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(33, 305)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Items"
        '
        'lblGrsAmt
        '
        Me.lblGrsAmt.AutoSize = True
        Me.lblGrsAmt.BackColor = System.Drawing.Color.Transparent
        Me.lblGrsAmt.Location = New System.Drawing.Point(269, 212)
        Me.lblGrsAmt.Name = "lblGrsAmt"
        Me.lblGrsAmt.Size = New System.Drawing.Size(74, 13)
        Me.lblGrsAmt.TabIndex = 35
        Me.lblGrsAmt.Text = "Gross Amount"
        '
        'txtTaxDTotalAmount
        '
        Me.txtTaxDTotalAmount.ForeColor = System.Drawing.Color.Black
        Me.txtTaxDTotalAmount.Location = New System.Drawing.Point(346, 207)
        Me.txtTaxDTotalAmount.Name = "txtTaxDTotalAmount"
        Me.txtTaxDTotalAmount.ReadOnly = True
        Me.txtTaxDTotalAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtTaxDTotalAmount.TabIndex = 36
        Me.txtTaxDTotalAmount.TabStop = False
        '
        'txtTDPercentage
        '
        Me.txtTDPercentage.ForeColor = System.Drawing.Color.Black
        Me.txtTDPercentage.Location = New System.Drawing.Point(132, 389)
        Me.txtTDPercentage.MaxLength = 5
        Me.txtTDPercentage.Name = "txtTDPercentage"
        Me.txtTDPercentage.Size = New System.Drawing.Size(100, 21)
        Me.txtTDPercentage.TabIndex = 5
        Me.txtTDPercentage.Text = "0"
        '
        'lblSign
        '
        Me.lblSign.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSign.Location = New System.Drawing.Point(106, 419)
        Me.lblSign.Name = "lblSign"
        Me.lblSign.Size = New System.Drawing.Size(18, 23)
        Me.lblSign.TabIndex = 38
        Me.lblSign.Text = "+"
        '
        'txtTaxDGrossAmount
        '
        Me.txtTaxDGrossAmount.ForeColor = System.Drawing.Color.Black
        Me.txtTaxDGrossAmount.Location = New System.Drawing.Point(346, 255)
        Me.txtTaxDGrossAmount.Name = "txtTaxDGrossAmount"
        Me.txtTaxDGrossAmount.ReadOnly = True
        Me.txtTaxDGrossAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtTaxDGrossAmount.TabIndex = 20
        Me.txtTaxDGrossAmount.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(33, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(237, 17)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Tax Details"
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator4, Me.btnDelete, Me.ToolStripSeparator7, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(481, 36)
        Me.TlStrip.TabIndex = 602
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
        Me.btnSave.Size = New System.Drawing.Size(24, 33)
        Me.btnSave.Text = "Ok"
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
        'grdtax
        '
        Me.grdtax.AllowUserToAddRows = False
        Me.grdtax.AllowUserToDeleteRows = False
        Me.grdtax.AllowUserToOrderColumns = True
        Me.grdtax.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdtax.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdtax.BackgroundColor = System.Drawing.Color.White
        Me.grdtax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdtax.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdtax.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdtax.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdtax.EnableHeadersVisualStyles = False
        Me.grdtax.GridColor = System.Drawing.Color.Gray
        Me.grdtax.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grdtax.Location = New System.Drawing.Point(33, 90)
        Me.grdtax.MultiSelect = False
        Me.grdtax.Name = "grdtax"
        Me.grdtax.ReadOnly = True
        Me.grdtax.RowHeadersVisible = False
        Me.grdtax.RowHeadersWidth = 15
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdtax.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdtax.RowTemplate.Height = 18
        Me.grdtax.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdtax.Size = New System.Drawing.Size(413, 110)
        Me.grdtax.TabIndex = 603
        Me.grdtax.TabStop = False
        '
        'lblLine
        '
        Me.lblLine.BackColor = System.Drawing.Color.Transparent
        Me.lblLine.Location = New System.Drawing.Point(33, 283)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(429, 21)
        Me.lblLine.TabIndex = 606
        Me.lblLine.Text = "_____________________________________________________________________"
        '
        'lblFinalAmount
        '
        Me.lblFinalAmount.AutoSize = True
        Me.lblFinalAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblFinalAmount.Location = New System.Drawing.Point(270, 262)
        Me.lblFinalAmount.Name = "lblFinalAmount"
        Me.lblFinalAmount.Size = New System.Drawing.Size(64, 13)
        Me.lblFinalAmount.TabIndex = 605
        Me.lblFinalAmount.Text = "Net Amount"
        '
        'lblTax
        '
        Me.lblTax.AutoSize = True
        Me.lblTax.BackColor = System.Drawing.Color.Transparent
        Me.lblTax.Location = New System.Drawing.Point(269, 237)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Size = New System.Drawing.Size(65, 13)
        Me.lblTax.TabIndex = 604
        Me.lblTax.Text = "Tax Amount"
        '
        'txtTaxAmount
        '
        Me.txtTaxAmount.ForeColor = System.Drawing.Color.Black
        Me.txtTaxAmount.Location = New System.Drawing.Point(346, 232)
        Me.txtTaxAmount.Name = "txtTaxAmount"
        Me.txtTaxAmount.ReadOnly = True
        Me.txtTaxAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtTaxAmount.TabIndex = 607
        Me.txtTaxAmount.TabStop = False
        Me.txtTaxAmount.Text = "0"
        '
        'btnRefresh_Tax
        '
        Me.btnRefresh_Tax.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnRefresh_Tax.Location = New System.Drawing.Point(272, 360)
        Me.btnRefresh_Tax.Name = "btnRefresh_Tax"
        Me.btnRefresh_Tax.Size = New System.Drawing.Size(22, 23)
        Me.btnRefresh_Tax.TabIndex = 4
        Me.btnRefresh_Tax.Text = "R"
        Me.btnRefresh_Tax.UseVisualStyleBackColor = False
        '
        'btnAddTax
        '
        Me.btnAddTax.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnAddTax.Location = New System.Drawing.Point(247, 360)
        Me.btnAddTax.Name = "btnAddTax"
        Me.btnAddTax.Size = New System.Drawing.Size(22, 23)
        Me.btnAddTax.TabIndex = 3
        Me.btnAddTax.Text = "+"
        Me.btnAddTax.UseVisualStyleBackColor = False
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'frmQuotationTax
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(481, 463)
        Me.Controls.Add(Me.btnRefresh_Tax)
        Me.Controls.Add(Me.btnAddTax)
        Me.Controls.Add(Me.txtTaxAmount)
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.lblFinalAmount)
        Me.Controls.Add(Me.lblTax)
        Me.Controls.Add(Me.grdtax)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.lblSign)
        Me.Controls.Add(Me.txtTaxDTotalAmount)
        Me.Controls.Add(Me.lblGrsAmt)
        Me.Controls.Add(Me.chklstboxProduct)
        Me.Controls.Add(Me.txtTDAmount)
        Me.Controls.Add(Me.txtTDPercentage)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtTDTaxAmount)
        Me.Controls.Add(Me.cboTax)
        Me.Controls.Add(Me.txtTDItems)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtTaxDGrossAmount)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQuotationTax"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tax Details"
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.grdtax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chklstboxProduct As System.Windows.Forms.CheckedListBox
    Friend WithEvents txtTDAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTDTaxAmount As System.Windows.Forms.TextBox
    Friend WithEvents cboTax As System.Windows.Forms.ComboBox
    Friend WithEvents txtTDItems As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblGrsAmt As System.Windows.Forms.Label
    Friend WithEvents txtTaxDTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtTDPercentage As System.Windows.Forms.TextBox
    Friend WithEvents lblSign As System.Windows.Forms.Label
    Friend WithEvents txtTaxDGrossAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdtax As System.Windows.Forms.DataGridView
    Friend WithEvents lblLine As System.Windows.Forms.Label
    Friend WithEvents lblFinalAmount As System.Windows.Forms.Label
    Friend WithEvents lblTax As System.Windows.Forms.Label
    Friend WithEvents txtTaxAmount As System.Windows.Forms.TextBox
    Friend WithEvents btnRefresh_Tax As System.Windows.Forms.Button
    Friend WithEvents btnAddTax As System.Windows.Forms.Button
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
End Class
