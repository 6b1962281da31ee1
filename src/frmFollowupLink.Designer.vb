<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFollowupLink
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
        Me.lblFilePath = New System.Windows.Forms.Label
        Me.txtFilePath = New System.Windows.Forms.TextBox
        Me.btnOpenDialogBox = New System.Windows.Forms.Button
        Me.lblLinkType = New System.Windows.Forms.Label
        Me.cboLinkType = New System.Windows.Forms.ComboBox
        Me.lblLinkDate = New System.Windows.Forms.Label
        Me.dtpLinkDate = New System.Windows.Forms.DateTimePicker
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnOK = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.AutoSize = False
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnOK, Me.ToolStripSeparator1, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(410, 38)
        Me.TlStrip.TabIndex = 100
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnOK
        '
        Me.btnOK.Image = Global.EQMS.My.Resources.Resources.Save
        Me.btnOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(37, 35)
        Me.btnOK.Text = "Ok"
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 38)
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
        'lblFilePath
        '
        Me.lblFilePath.AutoSize = True
        Me.lblFilePath.BackColor = System.Drawing.Color.Transparent
        Me.lblFilePath.Location = New System.Drawing.Point(12, 55)
        Me.lblFilePath.Text = "File / Address *"
        Me.lblFilePath.Name = "lblFilePath"
        Me.lblFilePath.TabIndex = 0
        '
        'txtFilePath
        '
        Me.txtFilePath.ForeColor = System.Drawing.Color.Black
        Me.txtFilePath.Location = New System.Drawing.Point(110, 52)
        Me.txtFilePath.Size = New System.Drawing.Size(250, 21)
        Me.txtFilePath.MaxLength = 255
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.TabIndex = 1
        '
        'btnOpenDialogBox
        '
        Me.btnOpenDialogBox.Location = New System.Drawing.Point(364, 51)
        Me.btnOpenDialogBox.Size = New System.Drawing.Size(30, 22)
        Me.btnOpenDialogBox.Text = "..."
        Me.btnOpenDialogBox.UseVisualStyleBackColor = True
        Me.btnOpenDialogBox.Name = "btnOpenDialogBox"
        Me.btnOpenDialogBox.TabIndex = 2
        '
        'lblLinkType
        '
        Me.lblLinkType.AutoSize = True
        Me.lblLinkType.BackColor = System.Drawing.Color.Transparent
        Me.lblLinkType.Location = New System.Drawing.Point(12, 82)
        Me.lblLinkType.Text = "Document Type"
        Me.lblLinkType.Name = "lblLinkType"
        Me.lblLinkType.TabIndex = 3
        '
        'cboLinkType
        '
        Me.cboLinkType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLinkType.ForeColor = System.Drawing.Color.Black
        Me.cboLinkType.FormattingEnabled = True
        Me.cboLinkType.Location = New System.Drawing.Point(110, 79)
        Me.cboLinkType.Size = New System.Drawing.Size(185, 21)
        Me.cboLinkType.Name = "cboLinkType"
        Me.cboLinkType.TabIndex = 4
        '
        'lblLinkDate
        '
        Me.lblLinkDate.AutoSize = True
        Me.lblLinkDate.BackColor = System.Drawing.Color.Transparent
        Me.lblLinkDate.Location = New System.Drawing.Point(12, 109)
        Me.lblLinkDate.Text = "Date"
        Me.lblLinkDate.Name = "lblLinkDate"
        Me.lblLinkDate.TabIndex = 5
        '
        'dtpLinkDate
        '
        Me.dtpLinkDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpLinkDate.Location = New System.Drawing.Point(110, 106)
        Me.dtpLinkDate.Size = New System.Drawing.Size(100, 21)
        Me.dtpLinkDate.Name = "dtpLinkDate"
        Me.dtpLinkDate.TabIndex = 6
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblRemarks.Location = New System.Drawing.Point(12, 136)
        Me.lblRemarks.Text = "Remarks"
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.TabIndex = 7
        '
        'txtRemarks
        '
        Me.txtRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtRemarks.Location = New System.Drawing.Point(110, 133)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Size = New System.Drawing.Size(284, 48)
        Me.txtRemarks.MaxLength = 255
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.TabIndex = 8
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'frmFollowupLink
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(410, 194)
        Me.Controls.Add(Me.lblFilePath)
        Me.Controls.Add(Me.txtFilePath)
        Me.Controls.Add(Me.btnOpenDialogBox)
        Me.Controls.Add(Me.lblLinkType)
        Me.Controls.Add(Me.cboLinkType)
        Me.Controls.Add(Me.lblLinkDate)
        Me.Controls.Add(Me.dtpLinkDate)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFollowupLink"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Followup Link"
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFilePath As System.Windows.Forms.Label
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents btnOpenDialogBox As System.Windows.Forms.Button
    Friend WithEvents lblLinkType As System.Windows.Forms.Label
    Friend WithEvents cboLinkType As System.Windows.Forms.ComboBox
    Friend WithEvents lblLinkDate As System.Windows.Forms.Label
    Friend WithEvents dtpLinkDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
End Class
