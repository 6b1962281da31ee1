<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSMSControlPanel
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
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.tssClose = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbTestSMS = New System.Windows.Forms.ToolStripButton()
        Me.tssVerify = New System.Windows.Forms.ToolStripSeparator()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.pgSMSSettings = New System.Windows.Forms.PropertyGrid()
        Me.TlStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.AutoSize = False
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.tssClose, Me.tsbTestSMS, Me.tssVerify, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(499, 38)
        Me.TlStrip.TabIndex = 132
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
        'tssClose
        '
        Me.tssClose.Name = "tssClose"
        Me.tssClose.Size = New System.Drawing.Size(6, 38)
        '
        'tsbTestSMS
        '
        Me.tsbTestSMS.Image = My.Resources.Resources.finish_green_wizard
        Me.tsbTestSMS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTestSMS.Name = "tsbTestSMS"
        Me.tsbTestSMS.Size = New System.Drawing.Size(55, 35)
        Me.tsbTestSMS.Text = "Test SMS"
        Me.tsbTestSMS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssVerify
        '
        Me.tssVerify.Name = "tssVerify"
        Me.tssVerify.Size = New System.Drawing.Size(6, 38)
        Me.tssVerify.Visible = False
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
        'pgSMSSettings
        '
        Me.pgSMSSettings.CategoryForeColor = System.Drawing.Color.Black
        Me.pgSMSSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pgSMSSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pgSMSSettings.HelpBackColor = System.Drawing.Color.White
        Me.pgSMSSettings.HelpForeColor = System.Drawing.Color.Black
        Me.pgSMSSettings.HelpVisible = False
        Me.pgSMSSettings.Location = New System.Drawing.Point(0, 38)
        Me.pgSMSSettings.Name = "pgSMSSettings"
        Me.pgSMSSettings.PropertySort = System.Windows.Forms.PropertySort.NoSort
        Me.pgSMSSettings.Size = New System.Drawing.Size(499, 170)
        Me.pgSMSSettings.TabIndex = 133
        Me.pgSMSSettings.ViewBackColor = System.Drawing.Color.White
        Me.pgSMSSettings.ViewForeColor = System.Drawing.Color.Black
        Me.pgSMSSettings.Visible = False
        '
        'frmSMSControlPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(499, 208)
        Me.Controls.Add(Me.pgSMSSettings)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmSMSControlPanel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SMS"
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssClose As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbTestSMS As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssVerify As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents pgSMSSettings As System.Windows.Forms.PropertyGrid
End Class
