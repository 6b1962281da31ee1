<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.cbolink = New System.Windows.Forms.ComboBox
        Me.cboattachment = New System.Windows.Forms.ComboBox
        Me.cboattachments = New System.Windows.Forms.ComboBox
        Me.lbllink = New System.Windows.Forms.Label
        Me.lblattachment = New System.Windows.Forms.Label
        Me.lblattachments = New System.Windows.Forms.Label
        Me.TlStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.AutoSize = False
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(532, 38)
        Me.TlStrip.TabIndex = 131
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
        'cbolink
        '
        Me.cbolink.FormattingEnabled = True
        Me.cbolink.Items.AddRange(New Object() {"False", "True"})
        Me.cbolink.Location = New System.Drawing.Point(124, 129)
        Me.cbolink.Name = "cbolink"
        Me.cbolink.Size = New System.Drawing.Size(126, 21)
        Me.cbolink.TabIndex = 137
        '
        'cboattachment
        '
        Me.cboattachment.FormattingEnabled = True
        Me.cboattachment.Items.AddRange(New Object() {"False", "True"})
        Me.cboattachment.Location = New System.Drawing.Point(124, 96)
        Me.cboattachment.Name = "cboattachment"
        Me.cboattachment.Size = New System.Drawing.Size(126, 21)
        Me.cboattachment.TabIndex = 136
        '
        'cboattachments
        '
        Me.cboattachments.FormattingEnabled = True
        Me.cboattachments.Items.AddRange(New Object() {"False", "True"})
        Me.cboattachments.Location = New System.Drawing.Point(124, 63)
        Me.cboattachments.Name = "cboattachments"
        Me.cboattachments.Size = New System.Drawing.Size(126, 21)
        Me.cboattachments.TabIndex = 135
        '
        'lbllink
        '
        Me.lbllink.AutoSize = True
        Me.lbllink.Location = New System.Drawing.Point(12, 132)
        Me.lbllink.Name = "lbllink"
        Me.lbllink.Size = New System.Drawing.Size(60, 13)
        Me.lbllink.TabIndex = 134
        Me.lbllink.Text = "Link Enable"
        '
        'lblattachment
        '
        Me.lblattachment.AutoSize = True
        Me.lblattachment.Location = New System.Drawing.Point(12, 99)
        Me.lblattachment.Name = "lblattachment"
        Me.lblattachment.Size = New System.Drawing.Size(95, 13)
        Me.lblattachment.TabIndex = 133
        Me.lblattachment.Text = "AttachmentEnable"
        '
        'lblattachments
        '
        Me.lblattachments.AutoSize = True
        Me.lblattachments.Location = New System.Drawing.Point(12, 66)
        Me.lblattachments.Name = "lblattachments"
        Me.lblattachments.Size = New System.Drawing.Size(101, 13)
        Me.lblattachments.TabIndex = 132
        Me.lblattachments.Text = "AttachmentSEnable"
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(532, 199)
        Me.Controls.Add(Me.cbolink)
        Me.Controls.Add(Me.cboattachment)
        Me.Controls.Add(Me.cboattachments)
        Me.Controls.Add(Me.lbllink)
        Me.Controls.Add(Me.lblattachment)
        Me.Controls.Add(Me.lblattachments)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents cbolink As System.Windows.Forms.ComboBox
    Friend WithEvents cboattachment As System.Windows.Forms.ComboBox
    Friend WithEvents cboattachments As System.Windows.Forms.ComboBox
    Friend WithEvents lbllink As System.Windows.Forms.Label
    Friend WithEvents lblattachment As System.Windows.Forms.Label
    Friend WithEvents lblattachments As System.Windows.Forms.Label
End Class
