<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTeamMember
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
        Me.cboTeamMember = New System.Windows.Forms.ComboBox
        Me.lblTMemberName = New System.Windows.Forms.Label
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.tooltipTeamMember = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnRefreshEmployee = New System.Windows.Forms.Button
        Me.btnAddEmployee = New System.Windows.Forms.Button
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboTeamMember
        '
        Me.cboTeamMember.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTeamMember.ForeColor = System.Drawing.Color.Black
        Me.cboTeamMember.FormattingEnabled = True
        Me.cboTeamMember.Location = New System.Drawing.Point(59, 57)
        Me.cboTeamMember.Name = "cboTeamMember"
        Me.cboTeamMember.Size = New System.Drawing.Size(232, 21)
        Me.cboTeamMember.TabIndex = 0
        Me.tooltipTeamMember.SetToolTip(Me.cboTeamMember, "Select Team Member")
        '
        'lblTMemberName
        '
        Me.lblTMemberName.AutoSize = True
        Me.lblTMemberName.BackColor = System.Drawing.Color.Transparent
        Me.lblTMemberName.Location = New System.Drawing.Point(8, 64)
        Me.lblTMemberName.Name = "lblTMemberName"
        Me.lblTMemberName.Size = New System.Drawing.Size(43, 13)
        Me.lblTMemberName.TabIndex = 3
        Me.lblTMemberName.Text = "Name *"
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
        Me.TlStrip.Size = New System.Drawing.Size(388, 38)
        Me.TlStrip.TabIndex = 25
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnSave
        '
        Me.btnSave.Image = Global.EQMS.My.Resources.Resources.Save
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
        Me.btnClose.Image = Global.EQMS.My.Resources.Resources.close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 35)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tooltipTeamMember
        '
        Me.tooltipTeamMember.ForeColor = System.Drawing.Color.Black
        '
        'btnRefreshEmployee
        '
        Me.btnRefreshEmployee.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshEmployee.Location = New System.Drawing.Point(344, 55)
        Me.btnRefreshEmployee.Name = "btnRefreshEmployee"
        Me.btnRefreshEmployee.Size = New System.Drawing.Size(30, 22)
        Me.btnRefreshEmployee.TabIndex = 2
        Me.btnRefreshEmployee.Text = "R"
        Me.tooltipTeamMember.SetToolTip(Me.btnRefreshEmployee, "Refresh Employee List")
        Me.btnRefreshEmployee.UseVisualStyleBackColor = True
        '
        'btnAddEmployee
        '
        Me.btnAddEmployee.Font = New System.Drawing.Font("Tahoma", 8.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddEmployee.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddEmployee.Location = New System.Drawing.Point(308, 55)
        Me.btnAddEmployee.Name = "btnAddEmployee"
        Me.btnAddEmployee.Size = New System.Drawing.Size(30, 22)
        Me.btnAddEmployee.TabIndex = 1
        Me.btnAddEmployee.Text = "+"
        Me.tooltipTeamMember.SetToolTip(Me.btnAddEmployee, "Go to Employee Master")
        Me.btnAddEmployee.UseVisualStyleBackColor = True
        '
        'FrmTeamMember
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(388, 91)
        Me.Controls.Add(Me.btnRefreshEmployee)
        Me.Controls.Add(Me.btnAddEmployee)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.lblTMemberName)
        Me.Controls.Add(Me.cboTeamMember)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTeamMember"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Team Member"
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboTeamMember As System.Windows.Forms.ComboBox
    Friend WithEvents lblTMemberName As System.Windows.Forms.Label
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tooltipTeamMember As System.Windows.Forms.ToolTip
    Friend WithEvents btnRefreshEmployee As System.Windows.Forms.Button
    Friend WithEvents btnAddEmployee As System.Windows.Forms.Button
End Class
