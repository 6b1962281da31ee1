<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmlitesplash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmlitesplash))
        Me.lblwarning = New System.Windows.Forms.Label()
        Me.lblTrial = New System.Windows.Forms.Label()
        Me.Btniagree = New System.Windows.Forms.Button()
        Me.picExit = New System.Windows.Forms.PictureBox()
        Me.picLogin = New System.Windows.Forms.PictureBox()
        Me.piceqms = New System.Windows.Forms.PictureBox()
        Me.picspinso = New System.Windows.Forms.PictureBox()
        Me.ttlitesplash = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnvideo = New System.Windows.Forms.Button()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.piceqms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picspinso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblwarning
        '
        Me.lblwarning.BackColor = System.Drawing.Color.Transparent
        Me.lblwarning.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwarning.ForeColor = System.Drawing.Color.Black
        Me.lblwarning.Location = New System.Drawing.Point(12, 74)
        Me.lblwarning.Name = "lblwarning"
        Me.lblwarning.Size = New System.Drawing.Size(479, 145)
        Me.lblwarning.TabIndex = 35
        Me.lblwarning.Text = resources.GetString("lblwarning.Text")
        '
        'lblTrial
        '
        Me.lblTrial.BackColor = System.Drawing.Color.Transparent
        Me.lblTrial.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrial.ForeColor = System.Drawing.Color.Maroon
        Me.lblTrial.Location = New System.Drawing.Point(12, 56)
        Me.lblTrial.Name = "lblTrial"
        Me.lblTrial.Size = New System.Drawing.Size(334, 18)
        Me.lblTrial.TabIndex = 34
        Me.lblTrial.Text = "EQMS 2012 Lite Edition – Free Sales CRM"
        Me.lblTrial.Visible = False
        '
        'Btniagree
        '
        Me.Btniagree.Location = New System.Drawing.Point(519, 236)
        Me.Btniagree.Name = "Btniagree"
        Me.Btniagree.Size = New System.Drawing.Size(75, 23)
        Me.Btniagree.TabIndex = 36
        Me.Btniagree.Text = "I Agree"
        Me.Btniagree.UseVisualStyleBackColor = True
        '
        'picExit
        '
        Me.picExit.BackColor = System.Drawing.Color.Transparent
        Me.picExit.Location = New System.Drawing.Point(484, 15)
        Me.picExit.Name = "picExit"
        Me.picExit.Size = New System.Drawing.Size(22, 19)
        Me.picExit.TabIndex = 37
        Me.picExit.TabStop = False
        '
        'picLogin
        '
        Me.picLogin.BackColor = System.Drawing.Color.Transparent
        Me.picLogin.Location = New System.Drawing.Point(411, 232)
        Me.picLogin.Name = "picLogin"
        Me.picLogin.Size = New System.Drawing.Size(80, 30)
        Me.picLogin.TabIndex = 38
        Me.picLogin.TabStop = False
        '
        'piceqms
        '
        Me.piceqms.BackColor = System.Drawing.Color.Transparent
        Me.piceqms.Cursor = System.Windows.Forms.Cursors.Hand
        Me.piceqms.Location = New System.Drawing.Point(19, 17)
        Me.piceqms.Name = "piceqms"
        Me.piceqms.Size = New System.Drawing.Size(128, 24)
        Me.piceqms.TabIndex = 40
        Me.piceqms.TabStop = False
        Me.ttlitesplash.SetToolTip(Me.piceqms, "EQMS more details")
        '
        'picspinso
        '
        Me.picspinso.BackColor = System.Drawing.Color.Transparent
        Me.picspinso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picspinso.Location = New System.Drawing.Point(400, 13)
        Me.picspinso.Name = "picspinso"
        Me.picspinso.Size = New System.Drawing.Size(80, 24)
        Me.picspinso.TabIndex = 39
        Me.picspinso.TabStop = False
        Me.ttlitesplash.SetToolTip(Me.picspinso, "Galbetia more details")
        '
        'btnvideo
        '
        Me.btnvideo.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnvideo.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.btnvideo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnvideo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnvideo.ForeColor = System.Drawing.Color.White
        Me.btnvideo.Location = New System.Drawing.Point(15, 234)
        Me.btnvideo.Name = "btnvideo"
        Me.btnvideo.Size = New System.Drawing.Size(107, 28)
        Me.btnvideo.TabIndex = 41
        Me.btnvideo.Text = "Watch video"
        Me.btnvideo.UseVisualStyleBackColor = False
        '
        'frmlitesplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.iagree
        Me.ClientSize = New System.Drawing.Size(507, 288)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnvideo)
        Me.Controls.Add(Me.piceqms)
        Me.Controls.Add(Me.picspinso)
        Me.Controls.Add(Me.picLogin)
        Me.Controls.Add(Me.picExit)
        Me.Controls.Add(Me.Btniagree)
        Me.Controls.Add(Me.lblwarning)
        Me.Controls.Add(Me.lblTrial)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmlitesplash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EQMS Lite"
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.piceqms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picspinso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblwarning As System.Windows.Forms.Label
    Friend WithEvents lblTrial As System.Windows.Forms.Label
    Friend WithEvents Btniagree As System.Windows.Forms.Button
    Friend WithEvents picExit As System.Windows.Forms.PictureBox
    Friend WithEvents picLogin As System.Windows.Forms.PictureBox
    Friend WithEvents piceqms As System.Windows.Forms.PictureBox
    Friend WithEvents picspinso As System.Windows.Forms.PictureBox
    Friend WithEvents ttlitesplash As System.Windows.Forms.ToolTip
    Friend WithEvents btnvideo As System.Windows.Forms.Button
End Class
