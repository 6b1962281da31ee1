<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAMCExpired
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
        Me.components = New System.ComponentModel.Container()
        Me.lblAMC = New System.Windows.Forms.Label()
        Me.btnIagree = New System.Windows.Forms.Button()
        Me.btnContactUs = New System.Windows.Forms.Button()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.tmAMC = New System.Windows.Forms.Timer(Me.components)
        Me.Piceqms = New System.Windows.Forms.PictureBox()
        Me.picspinso = New System.Windows.Forms.PictureBox()
        Me.picExit = New System.Windows.Forms.PictureBox()
        CType(Me.Piceqms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picspinso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblAMC
        '
        Me.lblAMC.BackColor = System.Drawing.Color.Transparent
        Me.lblAMC.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAMC.Location = New System.Drawing.Point(134, 139)
        Me.lblAMC.Name = "lblAMC"
        Me.lblAMC.Size = New System.Drawing.Size(368, 72)
        Me.lblAMC.TabIndex = 9
        Me.lblAMC.Text = "AMC Expired"
        '
        'btnIagree
        '
        Me.btnIagree.BackColor = System.Drawing.Color.Transparent
        Me.btnIagree.Enabled = False
        Me.btnIagree.FlatAppearance.BorderSize = 0
        Me.btnIagree.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnIagree.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnIagree.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIagree.Location = New System.Drawing.Point(412, 233)
        Me.btnIagree.Name = "btnIagree"
        Me.btnIagree.Size = New System.Drawing.Size(78, 29)
        Me.btnIagree.TabIndex = 10
        Me.btnIagree.UseVisualStyleBackColor = False
        '
        'btnContactUs
        '
        Me.btnContactUs.BackColor = System.Drawing.Color.Transparent
        Me.btnContactUs.FlatAppearance.BorderSize = 0
        Me.btnContactUs.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnContactUs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnContactUs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContactUs.Location = New System.Drawing.Point(286, 259)
        Me.btnContactUs.Name = "btnContactUs"
        Me.btnContactUs.Size = New System.Drawing.Size(109, 23)
        Me.btnContactUs.TabIndex = 11
        Me.btnContactUs.UseVisualStyleBackColor = False
        Me.btnContactUs.Visible = False
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Maroon
        Me.lblTitle.Location = New System.Drawing.Point(150, 119)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(344, 20)
        Me.lblTitle.TabIndex = 12
        Me.lblTitle.Text = "AMC Expired"
        '
        'tmAMC
        '
        Me.tmAMC.Interval = 1000
        '
        'Piceqms
        '
        Me.Piceqms.BackColor = System.Drawing.Color.Transparent
        Me.Piceqms.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Piceqms.Location = New System.Drawing.Point(17, 13)
        Me.Piceqms.Name = "Piceqms"
        Me.Piceqms.Size = New System.Drawing.Size(101, 30)
        Me.Piceqms.TabIndex = 43
        Me.Piceqms.TabStop = False
        '
        'picspinso
        '
        Me.picspinso.BackColor = System.Drawing.Color.Transparent
        Me.picspinso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picspinso.Location = New System.Drawing.Point(402, 14)
        Me.picspinso.Name = "picspinso"
        Me.picspinso.Size = New System.Drawing.Size(80, 24)
        Me.picspinso.TabIndex = 42
        Me.picspinso.TabStop = False
        '
        'picExit
        '
        Me.picExit.BackColor = System.Drawing.Color.Transparent
        Me.picExit.Location = New System.Drawing.Point(485, 13)
        Me.picExit.Name = "picExit"
        Me.picExit.Size = New System.Drawing.Size(22, 23)
        Me.picExit.TabIndex = 41
        Me.picExit.TabStop = False
        '
        'frmAMCExpired
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.EQMS.My.Resources.Resources.amc_Lic_expired
        Me.ClientSize = New System.Drawing.Size(514, 288)
        Me.ControlBox = False
        Me.Controls.Add(Me.Piceqms)
        Me.Controls.Add(Me.picspinso)
        Me.Controls.Add(Me.picExit)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.btnContactUs)
        Me.Controls.Add(Me.btnIagree)
        Me.Controls.Add(Me.lblAMC)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(520, 420)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAMCExpired"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Warning !!"
        CType(Me.Piceqms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picspinso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblAMC As System.Windows.Forms.Label
    Friend WithEvents btnIagree As System.Windows.Forms.Button
    Friend WithEvents btnContactUs As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents tmAMC As System.Windows.Forms.Timer
    Friend WithEvents Piceqms As System.Windows.Forms.PictureBox
    Friend WithEvents picspinso As System.Windows.Forms.PictureBox
    Friend WithEvents picExit As System.Windows.Forms.PictureBox
End Class
