<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnquiryProductDetail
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
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.txtRate = New System.Windows.Forms.TextBox
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.cboProduct = New System.Windows.Forms.ComboBox
        Me.lblAmount = New System.Windows.Forms.Label
        Me.lblRate = New System.Windows.Forms.Label
        Me.lblQty = New System.Windows.Forms.Label
        Me.lblProduct = New System.Windows.Forms.Label
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnAddProduct = New System.Windows.Forms.Button
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.tooltipProductDetail = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSearchProduct = New System.Windows.Forms.Button
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtAmount
        '
        Me.txtAmount.BackColor = System.Drawing.Color.White
        Me.txtAmount.ForeColor = System.Drawing.Color.Black
        Me.txtAmount.Location = New System.Drawing.Point(93, 136)
        Me.txtAmount.MaxLength = 10
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.ReadOnly = True
        Me.txtAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtAmount.TabIndex = 7
        Me.txtAmount.Text = "0"
        Me.tooltipProductDetail.SetToolTip(Me.txtAmount, "Amount")
        '
        'txtRate
        '
        Me.txtRate.ForeColor = System.Drawing.Color.Black
        Me.txtRate.Location = New System.Drawing.Point(93, 110)
        Me.txtRate.MaxLength = 10
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(100, 21)
        Me.txtRate.TabIndex = 6
        Me.txtRate.Text = "0"
        Me.tooltipProductDetail.SetToolTip(Me.txtRate, "Enter Rate")
        '
        'txtQty
        '
        Me.txtQty.ForeColor = System.Drawing.Color.Black
        Me.txtQty.Location = New System.Drawing.Point(93, 84)
        Me.txtQty.MaxLength = 10
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(100, 21)
        Me.txtQty.TabIndex = 5
        Me.txtQty.Text = "1"
        Me.tooltipProductDetail.SetToolTip(Me.txtQty, "Enter Qty")
        '
        'cboProduct
        '
        Me.cboProduct.ForeColor = System.Drawing.Color.Black
        Me.cboProduct.FormattingEnabled = True
        Me.cboProduct.Location = New System.Drawing.Point(93, 57)
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(194, 21)
        Me.cboProduct.TabIndex = 1
        Me.tooltipProductDetail.SetToolTip(Me.cboProduct, "Select Product")
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.Location = New System.Drawing.Point(25, 141)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(53, 13)
        Me.lblAmount.TabIndex = 13
        Me.lblAmount.Text = "Amount *"
        '
        'lblRate
        '
        Me.lblRate.AutoSize = True
        Me.lblRate.BackColor = System.Drawing.Color.Transparent
        Me.lblRate.Location = New System.Drawing.Point(25, 115)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Size = New System.Drawing.Size(39, 13)
        Me.lblRate.TabIndex = 12
        Me.lblRate.Text = "Rate *"
        '
        'lblQty
        '
        Me.lblQty.AutoSize = True
        Me.lblQty.BackColor = System.Drawing.Color.Transparent
        Me.lblQty.Location = New System.Drawing.Point(25, 87)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(34, 13)
        Me.lblQty.TabIndex = 11
        Me.lblQty.Text = "Qty *"
        '
        'lblProduct
        '
        Me.lblProduct.AutoSize = True
        Me.lblProduct.BackColor = System.Drawing.Color.Transparent
        Me.lblProduct.Location = New System.Drawing.Point(25, 61)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(53, 13)
        Me.lblProduct.TabIndex = 10
        Me.lblProduct.Text = "Product *"
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'btnRefresh
        '
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(377, 57)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(30, 22)
        Me.btnRefresh.TabIndex = 4
        Me.btnRefresh.Text = "R"
        Me.tooltipProductDetail.SetToolTip(Me.btnRefresh, "Refresh Product List")
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnAddProduct
        '
        Me.btnAddProduct.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddProduct.Location = New System.Drawing.Point(344, 57)
        Me.btnAddProduct.Name = "btnAddProduct"
        Me.btnAddProduct.Size = New System.Drawing.Size(30, 22)
        Me.btnAddProduct.TabIndex = 3
        Me.btnAddProduct.Text = "+"
        Me.tooltipProductDetail.SetToolTip(Me.btnAddProduct, "Add Product")
        Me.btnAddProduct.UseVisualStyleBackColor = True
        '
        'TlStrip
        '
        Me.TlStrip.AutoSize = False
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.ToolStripSeparator1, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(417, 38)
        Me.TlStrip.TabIndex = 112
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(24, 35)
        Me.btnSave.Text = "Ok"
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
        'tooltipProductDetail
        '
        Me.tooltipProductDetail.ForeColor = System.Drawing.Color.Black
        '
        'btnSearchProduct
        '
        Me.btnSearchProduct.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearchProduct.Location = New System.Drawing.Point(311, 57)
        Me.btnSearchProduct.Name = "btnSearchProduct"
        Me.btnSearchProduct.Size = New System.Drawing.Size(30, 22)
        Me.btnSearchProduct.TabIndex = 2
        Me.btnSearchProduct.Text = "S"
        Me.tooltipProductDetail.SetToolTip(Me.btnSearchProduct, "Search Product")
        Me.btnSearchProduct.UseVisualStyleBackColor = True
        '
        'frmEnquiryProductDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(417, 168)
        Me.Controls.Add(Me.btnSearchProduct)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnAddProduct)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.txtRate)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.cboProduct)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.lblRate)
        Me.Controls.Add(Me.lblQty)
        Me.Controls.Add(Me.lblProduct)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEnquiryProductDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Product Detail"
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtRate As System.Windows.Forms.TextBox
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents cboProduct As System.Windows.Forms.ComboBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents lblRate As System.Windows.Forms.Label
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnAddProduct As System.Windows.Forms.Button
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tooltipProductDetail As System.Windows.Forms.ToolTip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSearchProduct As System.Windows.Forms.Button
End Class
