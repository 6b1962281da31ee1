<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeEnquiryType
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboEnquiryType = New System.Windows.Forms.ComboBox
        Me.txtCurType = New System.Windows.Forms.TextBox
        Me.btnRefreshEnquiryType = New System.Windows.Forms.Button
        Me.btnAddEnquiryType = New System.Windows.Forms.Button
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.tooltipChngEnquiryType = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(15, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Current"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(15, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "New *"
        '
        'cboEnquiryType
        '
        Me.cboEnquiryType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEnquiryType.ForeColor = System.Drawing.Color.Black
        Me.cboEnquiryType.FormattingEnabled = True
        Me.cboEnquiryType.Location = New System.Drawing.Point(81, 84)
        Me.cboEnquiryType.Name = "cboEnquiryType"
        Me.cboEnquiryType.Size = New System.Drawing.Size(173, 21)
        Me.cboEnquiryType.TabIndex = 2
        Me.tooltipChngEnquiryType.SetToolTip(Me.cboEnquiryType, "Select new Enquiry Type")
        '
        'txtCurType
        '
        Me.txtCurType.ForeColor = System.Drawing.Color.Black
        Me.txtCurType.Location = New System.Drawing.Point(81, 47)
        Me.txtCurType.Name = "txtCurType"
        Me.txtCurType.ReadOnly = True
        Me.txtCurType.Size = New System.Drawing.Size(173, 21)
        Me.txtCurType.TabIndex = 3
        Me.tooltipChngEnquiryType.SetToolTip(Me.txtCurType, "Enquiry Type")
        '
        'btnRefreshEnquiryType
        '
        Me.btnRefreshEnquiryType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshEnquiryType.ForeColor = System.Drawing.Color.Black
        Me.btnRefreshEnquiryType.Location = New System.Drawing.Point(303, 84)
        Me.btnRefreshEnquiryType.Name = "btnRefreshEnquiryType"
        Me.btnRefreshEnquiryType.Size = New System.Drawing.Size(30, 22)
        Me.btnRefreshEnquiryType.TabIndex = 113
        Me.btnRefreshEnquiryType.Text = "R"
        Me.tooltipChngEnquiryType.SetToolTip(Me.btnRefreshEnquiryType, "Refresh Enquiry Type")
        Me.btnRefreshEnquiryType.UseVisualStyleBackColor = True
        '
        'btnAddEnquiryType
        '
        Me.btnAddEnquiryType.Font = New System.Drawing.Font("Tahoma", 8.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddEnquiryType.ForeColor = System.Drawing.Color.Black
        Me.btnAddEnquiryType.Location = New System.Drawing.Point(267, 84)
        Me.btnAddEnquiryType.Name = "btnAddEnquiryType"
        Me.btnAddEnquiryType.Size = New System.Drawing.Size(30, 22)
        Me.btnAddEnquiryType.TabIndex = 112
        Me.btnAddEnquiryType.Text = "+"
        Me.tooltipChngEnquiryType.SetToolTip(Me.btnAddEnquiryType, "Add Enquiry Type")
        Me.btnAddEnquiryType.UseVisualStyleBackColor = True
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
        Me.TlStrip.TabIndex = 114
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnSave
        '
        Me.btnSave.ForeColor = System.Drawing.Color.Black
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
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Image = My.Resources.Resources.close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 35)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmChangeEnquiryType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(336, 123)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.btnRefreshEnquiryType)
        Me.Controls.Add(Me.btnAddEnquiryType)
        Me.Controls.Add(Me.txtCurType)
        Me.Controls.Add(Me.cboEnquiryType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangeEnquiryType"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Enquiry Type"
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboEnquiryType As System.Windows.Forms.ComboBox
    Friend WithEvents txtCurType As System.Windows.Forms.TextBox
    Friend WithEvents btnRefreshEnquiryType As System.Windows.Forms.Button
    Friend WithEvents btnAddEnquiryType As System.Windows.Forms.Button
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tooltipChngEnquiryType As System.Windows.Forms.ToolTip
End Class
