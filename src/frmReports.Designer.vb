<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReports
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.tsbExportToExcel = New System.Windows.Forms.ToolStripButton()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.tvReports = New System.Windows.Forms.TreeView()
        Me.pnlDates = New System.Windows.Forms.Panel()
        Me.lblFromDate = New System.Windows.Forms.Label()
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker()
        Me.lblToDate = New System.Windows.Forms.Label()
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.ultragrdReports = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.excelExportsReports = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.TlStrip.SuspendLayout()
        Me.pnlDates.SuspendLayout()
        CType(Me.ultragrdReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbExportToExcel, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(900, 25)
        Me.TlStrip.TabIndex = 0
        '
        'tsbExportToExcel
        '
        Me.tsbExportToExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbExportToExcel.Name = "tsbExportToExcel"
        Me.tsbExportToExcel.Text = "Export To Excel"
        '
        'btnClose
        '
        Me.btnClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "Close"
        '
        'tvReports
        '
        Me.tvReports.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvReports.HideSelection = False
        Me.tvReports.Location = New System.Drawing.Point(0, 25)
        Me.tvReports.Name = "tvReports"
        Me.tvReports.Size = New System.Drawing.Size(200, 475)
        Me.tvReports.TabIndex = 1
        '
        'pnlDates
        '
        Me.pnlDates.Controls.Add(Me.lblFromDate)
        Me.pnlDates.Controls.Add(Me.dtpFromDate)
        Me.pnlDates.Controls.Add(Me.lblToDate)
        Me.pnlDates.Controls.Add(Me.dtpToDate)
        Me.pnlDates.Controls.Add(Me.btnShow)
        Me.pnlDates.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDates.Name = "pnlDates"
        Me.pnlDates.Size = New System.Drawing.Size(700, 36)
        Me.pnlDates.TabIndex = 2
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Location = New System.Drawing.Point(8, 11)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Text = "From Date"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromDate.Location = New System.Drawing.Point(72, 7)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.ShowCheckBox = True
        Me.dtpFromDate.Size = New System.Drawing.Size(120, 20)
        Me.dtpFromDate.TabIndex = 0
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Location = New System.Drawing.Point(208, 11)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Text = "To Date"
        '
        'dtpToDate
        '
        Me.dtpToDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToDate.Location = New System.Drawing.Point(260, 7)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.ShowCheckBox = True
        Me.dtpToDate.Size = New System.Drawing.Size(120, 20)
        Me.dtpToDate.TabIndex = 1
        '
        'btnShow
        '
        Me.btnShow.Location = New System.Drawing.Point(396, 6)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(60, 23)
        Me.btnShow.TabIndex = 2
        Me.btnShow.Text = "Go"
        '
        'lblHeading
        '
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(700, 24)
        Me.lblHeading.Text = "Organisation Report"
        '
        'ultragrdReports
        '
        Me.ultragrdReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ultragrdReports.Name = "ultragrdReports"
        Me.ultragrdReports.TabIndex = 3
        '
        'frmReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 500)
        Me.Controls.Add(Me.ultragrdReports)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.pnlDates)
        Me.Controls.Add(Me.tvReports)
        Me.Controls.Add(Me.TlStrip)
        Me.Name = "frmReports"
        Me.Text = "Organisation Report"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.pnlDates.ResumeLayout(False)
        Me.pnlDates.PerformLayout()
        CType(Me.ultragrdReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbExportToExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tvReports As System.Windows.Forms.TreeView
    Friend WithEvents pnlDates As System.Windows.Forms.Panel
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents ultragrdReports As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents excelExportsReports As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
End Class
