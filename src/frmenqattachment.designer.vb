<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnqAttachment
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
        Me.components = New System.ComponentModel.Container
        Me.cboAttachmentType = New System.Windows.Forms.ComboBox
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.txtAttachRemarks = New System.Windows.Forms.TextBox
        Me.btnRefreshAttType = New System.Windows.Forms.Button
        Me.dtpAttchement = New System.Windows.Forms.DateTimePicker
        Me.btnOpenDialogBox = New System.Windows.Forms.Button
        Me.lblFileName = New System.Windows.Forms.Label
        Me.btnAddAtt = New System.Windows.Forms.Button
        Me.lbldate = New System.Windows.Forms.Label
        Me.lblAttcombo = New System.Windows.Forms.Label
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnOK = New System.Windows.Forms.ToolStripButton
        Me.tssClose = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.epEnqAtt = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TlStrip.SuspendLayout()
        CType(Me.epEnqAtt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboAttachmentType
        '
        Me.cboAttachmentType.ForeColor = System.Drawing.Color.Black
        Me.cboAttachmentType.FormattingEnabled = True
        Me.cboAttachmentType.Location = New System.Drawing.Point(96, 84)
        Me.cboAttachmentType.Name = "cboAttachmentType"
        Me.cboAttachmentType.Size = New System.Drawing.Size(185, 21)
        Me.cboAttachmentType.TabIndex = 2
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblRemarks.Location = New System.Drawing.Point(9, 150)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(48, 13)
        Me.lblRemarks.TabIndex = 123
        Me.lblRemarks.Text = "Remarks"
        '
        'txtFileName
        '
        Me.txtFileName.ForeColor = System.Drawing.Color.Black
        Me.txtFileName.Location = New System.Drawing.Point(96, 111)
        Me.txtFileName.MaxLength = 255
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.ReadOnly = True
        Me.txtFileName.Size = New System.Drawing.Size(185, 21)
        Me.txtFileName.TabIndex = 5
        '
        'txtAttachRemarks
        '
        Me.txtAttachRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtAttachRemarks.Location = New System.Drawing.Point(96, 138)
        Me.txtAttachRemarks.MaxLength = 255
        Me.txtAttachRemarks.Multiline = True
        Me.txtAttachRemarks.Name = "txtAttachRemarks"
        Me.txtAttachRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAttachRemarks.Size = New System.Drawing.Size(185, 86)
        Me.txtAttachRemarks.TabIndex = 7
        '
        'btnRefreshAttType
        '
        Me.btnRefreshAttType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshAttType.Location = New System.Drawing.Point(336, 83)
        Me.btnRefreshAttType.Name = "btnRefreshAttType"
        Me.btnRefreshAttType.Size = New System.Drawing.Size(30, 22)
        Me.btnRefreshAttType.TabIndex = 4
        Me.btnRefreshAttType.Text = "R"
        Me.btnRefreshAttType.UseVisualStyleBackColor = True
        '
        'dtpAttchement
        '
        Me.dtpAttchement.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAttchement.Location = New System.Drawing.Point(96, 58)
        Me.dtpAttchement.Name = "dtpAttchement"
        Me.dtpAttchement.Size = New System.Drawing.Size(88, 21)
        Me.dtpAttchement.TabIndex = 1
        '
        'btnOpenDialogBox
        '
        Me.btnOpenDialogBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenDialogBox.Location = New System.Drawing.Point(299, 109)
        Me.btnOpenDialogBox.Name = "btnOpenDialogBox"
        Me.btnOpenDialogBox.Size = New System.Drawing.Size(31, 23)
        Me.btnOpenDialogBox.TabIndex = 6
        Me.btnOpenDialogBox.Text = "..."
        Me.btnOpenDialogBox.UseVisualStyleBackColor = True
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.BackColor = System.Drawing.Color.Transparent
        Me.lblFileName.Location = New System.Drawing.Point(9, 121)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(59, 13)
        Me.lblFileName.TabIndex = 124
        Me.lblFileName.Text = "File Name*"
        '
        'btnAddAtt
        '
        Me.btnAddAtt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddAtt.Location = New System.Drawing.Point(300, 83)
        Me.btnAddAtt.Name = "btnAddAtt"
        Me.btnAddAtt.Size = New System.Drawing.Size(30, 22)
        Me.btnAddAtt.TabIndex = 3
        Me.btnAddAtt.Text = "+"
        Me.btnAddAtt.UseVisualStyleBackColor = True
        '
        'lbldate
        '
        Me.lbldate.AutoSize = True
        Me.lbldate.BackColor = System.Drawing.Color.Transparent
        Me.lbldate.Location = New System.Drawing.Point(9, 63)
        Me.lbldate.Name = "lbldate"
        Me.lbldate.Size = New System.Drawing.Size(30, 13)
        Me.lbldate.TabIndex = 121
        Me.lbldate.Text = "Date"
        '
        'lblAttcombo
        '
        Me.lblAttcombo.AutoSize = True
        Me.lblAttcombo.BackColor = System.Drawing.Color.Transparent
        Me.lblAttcombo.Location = New System.Drawing.Point(9, 92)
        Me.lblAttcombo.Name = "lblAttcombo"
        Me.lblAttcombo.Size = New System.Drawing.Size(82, 13)
        Me.lblAttcombo.TabIndex = 122
        Me.lblAttcombo.Text = "Document Type"
        '
        'TlStrip
        '
        Me.TlStrip.AutoSize = False
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnOK, Me.tssClose, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(374, 38)
        Me.TlStrip.TabIndex = 127
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnOK
        '
        Me.btnOK.Image = My.Resources.Resources.Save
        Me.btnOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(25, 35)
        Me.btnOK.Text = "OK"
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssClose
        '
        Me.tssClose.Name = "tssClose"
        Me.tssClose.Size = New System.Drawing.Size(6, 38)
        Me.tssClose.Visible = False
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
        'epEnqAtt
        '
        Me.epEnqAtt.ContainerControl = Me
        '
        'frmEnqAttachment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(374, 243)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.cboAttachmentType)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.txtAttachRemarks)
        Me.Controls.Add(Me.btnRefreshAttType)
        Me.Controls.Add(Me.dtpAttchement)
        Me.Controls.Add(Me.btnOpenDialogBox)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.btnAddAtt)
        Me.Controls.Add(Me.lbldate)
        Me.Controls.Add(Me.lblAttcombo)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEnqAttachment"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enquiry Attachment"
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.epEnqAtt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboAttachmentType As System.Windows.Forms.ComboBox
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents txtAttachRemarks As System.Windows.Forms.TextBox
    Friend WithEvents btnRefreshAttType As System.Windows.Forms.Button
    Friend WithEvents dtpAttchement As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnOpenDialogBox As System.Windows.Forms.Button
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents btnAddAtt As System.Windows.Forms.Button
    Friend WithEvents lbldate As System.Windows.Forms.Label
    Friend WithEvents lblAttcombo As System.Windows.Forms.Label
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssClose As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents epEnqAtt As System.Windows.Forms.ErrorProvider
End Class
