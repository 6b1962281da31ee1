<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicence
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
        Me.txtProductKey = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtLicenceKey = New System.Windows.Forms.TextBox
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnCopy = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnUpdateAmcKey = New System.Windows.Forms.Button
        Me.txtAMCKey = New System.Windows.Forms.TextBox
        Me.lblAmcKey = New System.Windows.Forms.Label
        Me.lblText = New System.Windows.Forms.Label
        Me.lblGalbetia = New System.Windows.Forms.LinkLabel
        Me.picButton = New System.Windows.Forms.PictureBox
        Me.conMenuCopyTo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmclipboard = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmtextfile = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOutlook = New System.Windows.Forms.ToolStripMenuItem
        Me.picExit = New System.Windows.Forms.PictureBox
        CType(Me.picButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.conMenuCopyTo.SuspendLayout()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(74, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Product Key"
        '
        'txtProductKey
        '
        Me.txtProductKey.BackColor = System.Drawing.Color.White
        Me.txtProductKey.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtProductKey.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProductKey.Location = New System.Drawing.Point(77, 120)
        Me.txtProductKey.Name = "txtProductKey"
        Me.txtProductKey.ReadOnly = True
        Me.txtProductKey.Size = New System.Drawing.Size(411, 14)
        Me.txtProductKey.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(74, 151)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "License Key"
        '
        'txtLicenceKey
        '
        Me.txtLicenceKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLicenceKey.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicenceKey.ForeColor = System.Drawing.Color.Black
        Me.txtLicenceKey.Location = New System.Drawing.Point(77, 167)
        Me.txtLicenceKey.Name = "txtLicenceKey"
        Me.txtLicenceKey.Size = New System.Drawing.Size(411, 21)
        Me.txtLicenceKey.TabIndex = 3
        '
        'btnUpdate
        '
        Me.btnUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ForeColor = System.Drawing.Color.Black
        Me.btnUpdate.Location = New System.Drawing.Point(332, 192)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(156, 23)
        Me.btnUpdate.TabIndex = 4
        Me.btnUpdate.Text = "Register License Key"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(241, 32)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(75, 23)
        Me.btnCopy.TabIndex = 6
        Me.btnCopy.Text = "Copy"
        Me.btnCopy.UseVisualStyleBackColor = True
        Me.btnCopy.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(332, 32)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "temp"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'btnUpdateAmcKey
        '
        Me.btnUpdateAmcKey.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateAmcKey.ForeColor = System.Drawing.Color.Black
        Me.btnUpdateAmcKey.Location = New System.Drawing.Point(332, 248)
        Me.btnUpdateAmcKey.Name = "btnUpdateAmcKey"
        Me.btnUpdateAmcKey.Size = New System.Drawing.Size(156, 23)
        Me.btnUpdateAmcKey.TabIndex = 10
        Me.btnUpdateAmcKey.Text = "Register AMC Key"
        Me.btnUpdateAmcKey.UseVisualStyleBackColor = True
        '
        'txtAMCKey
        '
        Me.txtAMCKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAMCKey.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAMCKey.ForeColor = System.Drawing.Color.Black
        Me.txtAMCKey.Location = New System.Drawing.Point(77, 221)
        Me.txtAMCKey.Name = "txtAMCKey"
        Me.txtAMCKey.Size = New System.Drawing.Size(411, 21)
        Me.txtAMCKey.TabIndex = 9
        '
        'lblAmcKey
        '
        Me.lblAmcKey.AutoSize = True
        Me.lblAmcKey.BackColor = System.Drawing.Color.Transparent
        Me.lblAmcKey.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmcKey.ForeColor = System.Drawing.Color.Black
        Me.lblAmcKey.Location = New System.Drawing.Point(74, 205)
        Me.lblAmcKey.Name = "lblAmcKey"
        Me.lblAmcKey.Size = New System.Drawing.Size(50, 13)
        Me.lblAmcKey.TabIndex = 8
        Me.lblAmcKey.Text = "AMC Key"
        '
        'lblText
        '
        Me.lblText.BackColor = System.Drawing.Color.Transparent
        Me.lblText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.ForeColor = System.Drawing.Color.Black
        Me.lblText.Location = New System.Drawing.Point(74, 267)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(252, 33)
        Me.lblText.TabIndex = 28
        Me.lblText.Text = "a software product company"
        '
        'lblGalbetia
        '
        Me.lblGalbetia.AutoSize = True
        Me.lblGalbetia.BackColor = System.Drawing.Color.Transparent
        Me.lblGalbetia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGalbetia.ForeColor = System.Drawing.Color.Black
        Me.lblGalbetia.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblGalbetia.LinkColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.lblGalbetia.Location = New System.Drawing.Point(74, 248)
        Me.lblGalbetia.Name = "lblGalbetia"
        Me.lblGalbetia.Size = New System.Drawing.Size(88, 13)
        Me.lblGalbetia.TabIndex = 27
        Me.lblGalbetia.TabStop = True
        Me.lblGalbetia.Text = "www.vendor.example"
        '
        'picButton
        '
        Me.picButton.BackColor = System.Drawing.Color.Transparent
        Me.picButton.ContextMenuStrip = Me.conMenuCopyTo
        Me.picButton.Location = New System.Drawing.Point(409, 92)
        Me.picButton.Name = "picButton"
        Me.picButton.Size = New System.Drawing.Size(79, 22)
        Me.picButton.TabIndex = 30
        Me.picButton.TabStop = False
        '
        'conMenuCopyTo
        '
        Me.conMenuCopyTo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.conMenuCopyTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.conMenuCopyTo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmclipboard, Me.tsmtextfile, Me.tsmOutlook})
        Me.conMenuCopyTo.Name = "cmCopy"
        Me.conMenuCopyTo.ShowImageMargin = False
        Me.conMenuCopyTo.Size = New System.Drawing.Size(106, 70)
        '
        'tsmclipboard
        '
        Me.tsmclipboard.Name = "tsmclipboard"
        Me.tsmclipboard.Size = New System.Drawing.Size(105, 22)
        Me.tsmclipboard.Text = "Clipboard"
        '
        'tsmtextfile
        '
        Me.tsmtextfile.Name = "tsmtextfile"
        Me.tsmtextfile.Size = New System.Drawing.Size(105, 22)
        Me.tsmtextfile.Text = "Text File"
        '
        'tsmOutlook
        '
        Me.tsmOutlook.Name = "tsmOutlook"
        Me.tsmOutlook.Size = New System.Drawing.Size(105, 22)
        Me.tsmOutlook.Text = "Mail"
        '
        'picExit
        '
        Me.picExit.BackColor = System.Drawing.Color.Transparent
        Me.picExit.Location = New System.Drawing.Point(465, 12)
        Me.picExit.Name = "picExit"
        Me.picExit.Size = New System.Drawing.Size(23, 22)
        Me.picExit.TabIndex = 29
        Me.picExit.TabStop = False
        '
        'frmLicence
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(500, 298)
        Me.ControlBox = False
        Me.Controls.Add(Me.picButton)
        Me.Controls.Add(Me.picExit)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.lblGalbetia)
        Me.Controls.Add(Me.btnUpdateAmcKey)
        Me.Controls.Add(Me.txtAMCKey)
        Me.Controls.Add(Me.lblAmcKey)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.txtLicenceKey)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtProductKey)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmLicence"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.picButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.conMenuCopyTo.ResumeLayout(False)
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtProductKey As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLicenceKey As System.Windows.Forms.TextBox
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnUpdateAmcKey As System.Windows.Forms.Button
    Friend WithEvents txtAMCKey As System.Windows.Forms.TextBox
    Friend WithEvents lblAmcKey As System.Windows.Forms.Label
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents lblGalbetia As System.Windows.Forms.LinkLabel
    Friend WithEvents picExit As System.Windows.Forms.PictureBox
    Friend WithEvents picButton As System.Windows.Forms.PictureBox
    Friend WithEvents conMenuCopyTo As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmclipboard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmtextfile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOutlook As System.Windows.Forms.ToolStripMenuItem
End Class
