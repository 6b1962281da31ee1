<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateEnquiry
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
        Me.lblEnquiry = New System.Windows.Forms.Label
        Me.txtEnquiry = New System.Windows.Forms.TextBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.lblReason = New System.Windows.Forms.Label
        Me.cboReason = New System.Windows.Forms.ComboBox
        Me.lblStatusDate = New System.Windows.Forms.Label
        Me.dtpStatusDate = New System.Windows.Forms.DateTimePicker
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.grpBooking = New System.Windows.Forms.GroupBox
        Me.grdProduct = New System.Windows.Forms.DataGridView
        Me.lblBookedAmount = New System.Windows.Forms.Label
        Me.txtBookedAmount = New System.Windows.Forms.TextBox
        Me.lblIncentive = New System.Windows.Forms.Label
        Me.txtIncentive = New System.Windows.Forms.TextBox
        Me.lblPaymentType = New System.Windows.Forms.Label
        Me.cboPaymentType = New System.Windows.Forms.ComboBox
        Me.lblAmountPaid = New System.Windows.Forms.Label
        Me.txtAmountPaid = New System.Windows.Forms.TextBox
        Me.lblBankName = New System.Windows.Forms.Label
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.lblChequeNo = New System.Windows.Forms.Label
        Me.txtChequeNo = New System.Windows.Forms.TextBox
        Me.lblPaymentDate = New System.Windows.Forms.Label
        Me.dtpPaymentDate = New System.Windows.Forms.DateTimePicker
        Me.lblPaymentRemark = New System.Windows.Forms.Label
        Me.txtPaymentRemark = New System.Windows.Forms.TextBox
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        CType(Me.grdProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        Me.grpBooking.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.AutoSize = False
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.ToolStripSeparator1, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(474, 38)
        Me.TlStrip.TabIndex = 100
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnSave
        '
        Me.btnSave.Image = Global.EQMS.My.Resources.Resources.Save
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(37, 35)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'lblEnquiry
        '
        Me.lblEnquiry.AutoSize = True
        Me.lblEnquiry.BackColor = System.Drawing.Color.Transparent
        Me.lblEnquiry.Location = New System.Drawing.Point(20, 52)
        Me.lblEnquiry.Text = "Enquiry"
        Me.lblEnquiry.Name = "lblEnquiry"
        Me.lblEnquiry.TabIndex = 0
        '
        'txtEnquiry
        '
        Me.txtEnquiry.ForeColor = System.Drawing.Color.Black
        Me.txtEnquiry.Location = New System.Drawing.Point(120, 49)
        Me.txtEnquiry.Size = New System.Drawing.Size(330, 21)
        Me.txtEnquiry.ReadOnly = True
        Me.txtEnquiry.Name = "txtEnquiry"
        Me.txtEnquiry.TabIndex = 1
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Location = New System.Drawing.Point(20, 79)
        Me.lblStatus.Text = "Status *"
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.TabIndex = 2
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.ForeColor = System.Drawing.Color.Black
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Location = New System.Drawing.Point(120, 76)
        Me.cboStatus.Size = New System.Drawing.Size(160, 21)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.TabIndex = 3
        '
        'lblReason
        '
        Me.lblReason.AutoSize = True
        Me.lblReason.BackColor = System.Drawing.Color.Transparent
        Me.lblReason.Location = New System.Drawing.Point(20, 106)
        Me.lblReason.Text = "Reason"
        Me.lblReason.Name = "lblReason"
        Me.lblReason.TabIndex = 4
        '
        'cboReason
        '
        Me.cboReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReason.ForeColor = System.Drawing.Color.Black
        Me.cboReason.FormattingEnabled = True
        Me.cboReason.Location = New System.Drawing.Point(120, 103)
        Me.cboReason.Size = New System.Drawing.Size(220, 21)
        Me.cboReason.Name = "cboReason"
        Me.cboReason.TabIndex = 5
        '
        'lblStatusDate
        '
        Me.lblStatusDate.AutoSize = True
        Me.lblStatusDate.BackColor = System.Drawing.Color.Transparent
        Me.lblStatusDate.Location = New System.Drawing.Point(20, 133)
        Me.lblStatusDate.Text = "Status Date *"
        Me.lblStatusDate.Name = "lblStatusDate"
        Me.lblStatusDate.TabIndex = 6
        '
        'dtpStatusDate
        '
        Me.dtpStatusDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpStatusDate.Location = New System.Drawing.Point(120, 130)
        Me.dtpStatusDate.Size = New System.Drawing.Size(100, 21)
        Me.dtpStatusDate.Name = "dtpStatusDate"
        Me.dtpStatusDate.TabIndex = 7
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblRemarks.Location = New System.Drawing.Point(20, 160)
        Me.lblRemarks.Text = "Status Remarks"
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.TabIndex = 8
        '
        'txtRemarks
        '
        Me.txtRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtRemarks.Location = New System.Drawing.Point(120, 157)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Size = New System.Drawing.Size(330, 40)
        Me.txtRemarks.MaxLength = 255
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.TabIndex = 9
        '
        'grpBooking
        '
        Me.grpBooking.Controls.Add(Me.grdProduct)
        Me.grpBooking.Controls.Add(Me.lblBookedAmount)
        Me.grpBooking.Controls.Add(Me.txtBookedAmount)
        Me.grpBooking.Controls.Add(Me.lblIncentive)
        Me.grpBooking.Controls.Add(Me.txtIncentive)
        Me.grpBooking.Controls.Add(Me.lblPaymentType)
        Me.grpBooking.Controls.Add(Me.cboPaymentType)
        Me.grpBooking.Controls.Add(Me.lblAmountPaid)
        Me.grpBooking.Controls.Add(Me.txtAmountPaid)
        Me.grpBooking.Controls.Add(Me.lblBankName)
        Me.grpBooking.Controls.Add(Me.txtBankName)
        Me.grpBooking.Controls.Add(Me.lblChequeNo)
        Me.grpBooking.Controls.Add(Me.txtChequeNo)
        Me.grpBooking.Controls.Add(Me.lblPaymentDate)
        Me.grpBooking.Controls.Add(Me.dtpPaymentDate)
        Me.grpBooking.Controls.Add(Me.lblPaymentRemark)
        Me.grpBooking.Controls.Add(Me.txtPaymentRemark)
        Me.grpBooking.BackColor = System.Drawing.Color.Transparent
        Me.grpBooking.Location = New System.Drawing.Point(12, 206)
        Me.grpBooking.Size = New System.Drawing.Size(450, 290)
        Me.grpBooking.Text = "Booking"
        Me.grpBooking.Name = "grpBooking"
        Me.grpBooking.TabIndex = 10
        '
        'grdProduct
        '
        Me.grdProduct.AllowUserToAddRows = False
        Me.grdProduct.AllowUserToDeleteRows = False
        Me.grdProduct.BackgroundColor = System.Drawing.Color.White
        Me.grdProduct.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProduct.Location = New System.Drawing.Point(8, 18)
        Me.grdProduct.RowHeadersVisible = False
        Me.grdProduct.Size = New System.Drawing.Size(432, 100)
        Me.grdProduct.Name = "grdProduct"
        Me.grdProduct.TabIndex = 11
        '
        'lblBookedAmount
        '
        Me.lblBookedAmount.AutoSize = True
        Me.lblBookedAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblBookedAmount.Location = New System.Drawing.Point(8, 129)
        Me.lblBookedAmount.Text = "Booked Amount"
        Me.lblBookedAmount.Name = "lblBookedAmount"
        Me.lblBookedAmount.TabIndex = 12
        '
        'txtBookedAmount
        '
        Me.txtBookedAmount.ForeColor = System.Drawing.Color.Black
        Me.txtBookedAmount.Location = New System.Drawing.Point(108, 126)
        Me.txtBookedAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtBookedAmount.MaxLength = 15
        Me.txtBookedAmount.Name = "txtBookedAmount"
        Me.txtBookedAmount.TabIndex = 13
        '
        'lblIncentive
        '
        Me.lblIncentive.AutoSize = True
        Me.lblIncentive.BackColor = System.Drawing.Color.Transparent
        Me.lblIncentive.Location = New System.Drawing.Point(232, 129)
        Me.lblIncentive.Text = "Incentive"
        Me.lblIncentive.Name = "lblIncentive"
        Me.lblIncentive.TabIndex = 14
        '
        'txtIncentive
        '
        Me.txtIncentive.ForeColor = System.Drawing.Color.Black
        Me.txtIncentive.Location = New System.Drawing.Point(330, 126)
        Me.txtIncentive.Size = New System.Drawing.Size(100, 21)
        Me.txtIncentive.MaxLength = 15
        Me.txtIncentive.Name = "txtIncentive"
        Me.txtIncentive.TabIndex = 15
        '
        'lblPaymentType
        '
        Me.lblPaymentType.AutoSize = True
        Me.lblPaymentType.BackColor = System.Drawing.Color.Transparent
        Me.lblPaymentType.Location = New System.Drawing.Point(8, 156)
        Me.lblPaymentType.Text = "Payment Mode"
        Me.lblPaymentType.Name = "lblPaymentType"
        Me.lblPaymentType.TabIndex = 16
        '
        'cboPaymentType
        '
        Me.cboPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaymentType.ForeColor = System.Drawing.Color.Black
        Me.cboPaymentType.FormattingEnabled = True
        Me.cboPaymentType.Location = New System.Drawing.Point(108, 153)
        Me.cboPaymentType.Size = New System.Drawing.Size(140, 21)
        Me.cboPaymentType.Name = "cboPaymentType"
        Me.cboPaymentType.TabIndex = 17
        '
        'lblAmountPaid
        '
        Me.lblAmountPaid.AutoSize = True
        Me.lblAmountPaid.BackColor = System.Drawing.Color.Transparent
        Me.lblAmountPaid.Location = New System.Drawing.Point(252, 156)
        Me.lblAmountPaid.Text = "Amount Paid"
        Me.lblAmountPaid.Name = "lblAmountPaid"
        Me.lblAmountPaid.TabIndex = 18
        '
        'txtAmountPaid
        '
        Me.txtAmountPaid.ForeColor = System.Drawing.Color.Black
        Me.txtAmountPaid.Location = New System.Drawing.Point(330, 153)
        Me.txtAmountPaid.Size = New System.Drawing.Size(100, 21)
        Me.txtAmountPaid.MaxLength = 15
        Me.txtAmountPaid.Name = "txtAmountPaid"
        Me.txtAmountPaid.TabIndex = 19
        '
        'lblBankName
        '
        Me.lblBankName.AutoSize = True
        Me.lblBankName.BackColor = System.Drawing.Color.Transparent
        Me.lblBankName.Location = New System.Drawing.Point(8, 183)
        Me.lblBankName.Text = "Bank Name"
        Me.lblBankName.Name = "lblBankName"
        Me.lblBankName.TabIndex = 20
        '
        'txtBankName
        '
        Me.txtBankName.ForeColor = System.Drawing.Color.Black
        Me.txtBankName.Location = New System.Drawing.Point(108, 180)
        Me.txtBankName.Size = New System.Drawing.Size(322, 21)
        Me.txtBankName.MaxLength = 100
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.TabIndex = 21
        '
        'lblChequeNo
        '
        Me.lblChequeNo.AutoSize = True
        Me.lblChequeNo.BackColor = System.Drawing.Color.Transparent
        Me.lblChequeNo.Location = New System.Drawing.Point(8, 210)
        Me.lblChequeNo.Text = "Cheque No."
        Me.lblChequeNo.Name = "lblChequeNo"
        Me.lblChequeNo.TabIndex = 22
        '
        'txtChequeNo
        '
        Me.txtChequeNo.ForeColor = System.Drawing.Color.Black
        Me.txtChequeNo.Location = New System.Drawing.Point(108, 207)
        Me.txtChequeNo.Size = New System.Drawing.Size(120, 21)
        Me.txtChequeNo.MaxLength = 50
        Me.txtChequeNo.Name = "txtChequeNo"
        Me.txtChequeNo.TabIndex = 23
        '
        'lblPaymentDate
        '
        Me.lblPaymentDate.AutoSize = True
        Me.lblPaymentDate.BackColor = System.Drawing.Color.Transparent
        Me.lblPaymentDate.Location = New System.Drawing.Point(252, 210)
        Me.lblPaymentDate.Text = "Payment Date"
        Me.lblPaymentDate.Name = "lblPaymentDate"
        Me.lblPaymentDate.TabIndex = 24
        '
        'dtpPaymentDate
        '
        Me.dtpPaymentDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpPaymentDate.Location = New System.Drawing.Point(330, 207)
        Me.dtpPaymentDate.Size = New System.Drawing.Size(100, 21)
        Me.dtpPaymentDate.ShowCheckBox = True
        Me.dtpPaymentDate.Name = "dtpPaymentDate"
        Me.dtpPaymentDate.TabIndex = 25
        '
        'lblPaymentRemark
        '
        Me.lblPaymentRemark.AutoSize = True
        Me.lblPaymentRemark.BackColor = System.Drawing.Color.Transparent
        Me.lblPaymentRemark.Location = New System.Drawing.Point(8, 237)
        Me.lblPaymentRemark.Text = "Payment Remarks"
        Me.lblPaymentRemark.Name = "lblPaymentRemark"
        Me.lblPaymentRemark.TabIndex = 26
        '
        'txtPaymentRemark
        '
        Me.txtPaymentRemark.ForeColor = System.Drawing.Color.Black
        Me.txtPaymentRemark.Location = New System.Drawing.Point(108, 234)
        Me.txtPaymentRemark.Multiline = True
        Me.txtPaymentRemark.Size = New System.Drawing.Size(322, 44)
        Me.txtPaymentRemark.MaxLength = 255
        Me.txtPaymentRemark.Name = "txtPaymentRemark"
        Me.txtPaymentRemark.TabIndex = 27
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'frmUpdateEnquiry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(474, 508)
        Me.Controls.Add(Me.lblEnquiry)
        Me.Controls.Add(Me.txtEnquiry)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cboStatus)
        Me.Controls.Add(Me.lblReason)
        Me.Controls.Add(Me.cboReason)
        Me.Controls.Add(Me.lblStatusDate)
        Me.Controls.Add(Me.dtpStatusDate)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.grpBooking)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateEnquiry"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update Enquiry Status"
        CType(Me.grdProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.grpBooking.ResumeLayout(False)
        Me.grpBooking.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblEnquiry As System.Windows.Forms.Label
    Friend WithEvents txtEnquiry As System.Windows.Forms.TextBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblReason As System.Windows.Forms.Label
    Friend WithEvents cboReason As System.Windows.Forms.ComboBox
    Friend WithEvents lblStatusDate As System.Windows.Forms.Label
    Friend WithEvents dtpStatusDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents grpBooking As System.Windows.Forms.GroupBox
    Friend WithEvents grdProduct As System.Windows.Forms.DataGridView
    Friend WithEvents lblBookedAmount As System.Windows.Forms.Label
    Friend WithEvents txtBookedAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblIncentive As System.Windows.Forms.Label
    Friend WithEvents txtIncentive As System.Windows.Forms.TextBox
    Friend WithEvents lblPaymentType As System.Windows.Forms.Label
    Friend WithEvents cboPaymentType As System.Windows.Forms.ComboBox
    Friend WithEvents lblAmountPaid As System.Windows.Forms.Label
    Friend WithEvents txtAmountPaid As System.Windows.Forms.TextBox
    Friend WithEvents lblBankName As System.Windows.Forms.Label
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents lblChequeNo As System.Windows.Forms.Label
    Friend WithEvents txtChequeNo As System.Windows.Forms.TextBox
    Friend WithEvents lblPaymentDate As System.Windows.Forms.Label
    Friend WithEvents dtpPaymentDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblPaymentRemark As System.Windows.Forms.Label
    Friend WithEvents txtPaymentRemark As System.Windows.Forms.TextBox
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
End Class
