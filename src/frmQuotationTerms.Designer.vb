<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuotationTerms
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
            Me.components = New System.ComponentModel.Container()
            Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
            Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
            Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
            Me.grdTerms = New System.Windows.Forms.DataGridView()
            Me.Label2 = New System.Windows.Forms.Label()
            Me.txtTermsCondition = New System.Windows.Forms.TextBox()
            Me.TlStrip = New System.Windows.Forms.ToolStrip()
            Me.btnNew = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
            Me.btnSave = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
            Me.btnDelete = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
            Me.btnExit = New System.Windows.Forms.ToolStripButton()
            Me.tsbUpload = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
            Me.tsbSAT = New System.Windows.Forms.ToolStripButton()
            Me.btnUpload = New System.Windows.Forms.Button()
            Me.bntSaveAsTemplate = New System.Windows.Forms.Button()
            Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
            CType(Me.grdTerms, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.TlStrip.SuspendLayout()
            CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'grdTerms
            '
            Me.grdTerms.AllowUserToAddRows = False
            Me.grdTerms.AllowUserToDeleteRows = False
            Me.grdTerms.AllowUserToResizeRows = False
            DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
            DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
            Me.grdTerms.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
            Me.grdTerms.BackgroundColor = System.Drawing.Color.White
            Me.grdTerms.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            Me.grdTerms.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
            Me.grdTerms.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
            DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
            DataGridViewCellStyle18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            DataGridViewCellStyle18.ForeColor = System.Drawing.Color.White
            DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
            DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Black
            DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
            Me.grdTerms.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
            Me.grdTerms.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
            Me.grdTerms.EnableHeadersVisualStyles = False
            Me.grdTerms.GridColor = System.Drawing.Color.Gray
            Me.grdTerms.Location = New System.Drawing.Point(15, 73)
            Me.grdTerms.MultiSelect = False
            Me.grdTerms.Name = "grdTerms"
            Me.grdTerms.ReadOnly = True
            Me.grdTerms.RowHeadersVisible = False
            DataGridViewCellStyle19.BackColor = System.Drawing.Color.White
            DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
            DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
            DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
            Me.grdTerms.RowsDefaultCellStyle = DataGridViewCellStyle19
            Me.grdTerms.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            Me.grdTerms.Size = New System.Drawing.Size(398, 134)
            Me.grdTerms.TabIndex = 0
            '
            'Label2
            '
            Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label2.Location = New System.Drawing.Point(12, 48)
            Me.Label2.Name = "Label2"
            Me.Label2.Size = New System.Drawing.Size(402, 23)
            Me.Label2.TabIndex = 2
            Me.Label2.Text = "Terms and Conditions"
            '
            'txtTermsCondition
            '
            Me.txtTermsCondition.Location = New System.Drawing.Point(14, 213)
            Me.txtTermsCondition.MaxLength = 100
            Me.txtTermsCondition.Multiline = True
            Me.txtTermsCondition.Name = "txtTermsCondition"
            Me.txtTermsCondition.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
            Me.txtTermsCondition.Size = New System.Drawing.Size(398, 66)
            Me.txtTermsCondition.TabIndex = 1
            '
            'TlStrip
            '
            Me.TlStrip.BackColor = System.Drawing.Color.White
            Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
            Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator4, Me.btnDelete, Me.ToolStripSeparator7, Me.btnExit, Me.tsbUpload, Me.ToolStripSeparator2, Me.tsbSAT})
            Me.TlStrip.Location = New System.Drawing.Point(0, 0)
            Me.TlStrip.Name = "TlStrip"
            Me.TlStrip.Size = New System.Drawing.Size(438, 36)
            Me.TlStrip.TabIndex = 603
            Me.TlStrip.Text = "ToolStrip"
            '
            'btnNew
            '
            Me.btnNew.Image = My.Resources.Resources._New
            Me.btnNew.ImageTransparentColor = System.Drawing.Color.Black
            Me.btnNew.Name = "btnNew"
            Me.btnNew.Size = New System.Drawing.Size(32, 33)
            Me.btnNew.Text = "New"
            Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
            '
            'ToolStripSeparator1
            '
            Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
            Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 36)
            '
            'btnSave
            '
            Me.btnSave.Image = My.Resources.Resources.Save
            Me.btnSave.ImageTransparentColor = System.Drawing.Color.Black
            Me.btnSave.Name = "btnSave"
            Me.btnSave.Size = New System.Drawing.Size(24, 33)
            Me.btnSave.Text = "Ok"
            Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
            '
            'ToolStripSeparator4
            '
            Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
            Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 36)
            '
            'btnDelete
            '
            Me.btnDelete.Image = My.Resources.Resources.Delete
            Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.btnDelete.Name = "btnDelete"
            Me.btnDelete.Size = New System.Drawing.Size(42, 33)
            Me.btnDelete.Text = "Delete"
            Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
            '
            'ToolStripSeparator7
            '
            Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
            Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 36)
            '
            'btnExit
            '
            Me.btnExit.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
            Me.btnExit.Image = My.Resources.Resources.close
            Me.btnExit.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.btnExit.Name = "btnExit"
            Me.btnExit.Size = New System.Drawing.Size(37, 33)
            Me.btnExit.Text = "Close"
            Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
            '
            'tsbUpload
            '
            Me.tsbUpload.Image = My.Resources.Resources.Fileimport
            Me.tsbUpload.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.tsbUpload.Name = "tsbUpload"
            Me.tsbUpload.Size = New System.Drawing.Size(43, 33)
            Me.tsbUpload.Text = "Import"
            Me.tsbUpload.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
            '
            'ToolStripSeparator2
            '
            Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
            Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 36)
            '
            'tsbSAT
            '
            Me.tsbSAT.Image = My.Resources.Resources.Fileexport
            Me.tsbSAT.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.tsbSAT.Name = "tsbSAT"
            Me.tsbSAT.Size = New System.Drawing.Size(43, 33)
            Me.tsbSAT.Text = "Export"
            Me.tsbSAT.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
            '
            'btnUpload
            '
            Me.btnUpload.Location = New System.Drawing.Point(337, 113)
            Me.btnUpload.Name = "btnUpload"
            Me.btnUpload.Size = New System.Drawing.Size(75, 23)
            Me.btnUpload.TabIndex = 2
            Me.btnUpload.Text = "Upload"
            Me.btnUpload.UseVisualStyleBackColor = True
            Me.btnUpload.Visible = False
            '
            'bntSaveAsTemplate
            '
            Me.bntSaveAsTemplate.Location = New System.Drawing.Point(334, 142)
            Me.bntSaveAsTemplate.Name = "bntSaveAsTemplate"
            Me.bntSaveAsTemplate.Size = New System.Drawing.Size(102, 23)
            Me.bntSaveAsTemplate.TabIndex = 3
            Me.bntSaveAsTemplate.Text = "Save As Template"
            Me.bntSaveAsTemplate.UseVisualStyleBackColor = True
            Me.bntSaveAsTemplate.Visible = False
            '
            'errProvider
            '
            Me.errProvider.ContainerControl = Me
            '
            'frmQuotationTerms
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.AutoScroll = True
            Me.BackColor = System.Drawing.Color.White
            Me.ClientSize = New System.Drawing.Size(438, 291)
            Me.Controls.Add(Me.TlStrip)
            Me.Controls.Add(Me.txtTermsCondition)
            Me.Controls.Add(Me.grdTerms)
            Me.Controls.Add(Me.Label2)
            Me.Controls.Add(Me.bntSaveAsTemplate)
            Me.Controls.Add(Me.btnUpload)
            Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.ForeColor = System.Drawing.Color.Black
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "frmQuotationTerms"
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "Terms And Conditions"
            CType(Me.grdTerms, System.ComponentModel.ISupportInitialize).EndInit()
            Me.TlStrip.ResumeLayout(False)
            Me.TlStrip.PerformLayout()
            CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub
        Friend WithEvents grdTerms As System.Windows.Forms.DataGridView
        Friend WithEvents Label2 As System.Windows.Forms.Label
        Friend WithEvents txtTermsCondition As System.Windows.Forms.TextBox
        Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
        Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents btnExit As System.Windows.Forms.ToolStripButton
        Friend WithEvents btnUpload As System.Windows.Forms.Button
        Friend WithEvents bntSaveAsTemplate As System.Windows.Forms.Button
        Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
        Friend WithEvents tsbUpload As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents tsbSAT As System.Windows.Forms.ToolStripButton
End Class
