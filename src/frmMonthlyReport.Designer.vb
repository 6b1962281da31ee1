<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMonthlyReport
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Month", 0)
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("New Enquiry", 1)
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("New Count", 2)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("New Amount", 3)
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Booked", 4)
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Booked Count", 5)
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Booked Amount", 6)
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Lost", 7)
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Lost Count", 8)
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Lost Amount", 9)
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Cancelled", 10)
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Cancelled Count", 11)
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Cancelled Amount", 12)
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.tsMonthlyReport = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.tsbExportToExcel = New System.Windows.Forms.ToolStripButton()
        Me.grdMonthlyReport = New System.Windows.Forms.DataGridView()
        Me.dtpFromMonth = New System.Windows.Forms.DateTimePicker()
        Me.lblFromMonth = New System.Windows.Forms.Label()
        Me.lblToMonth = New System.Windows.Forms.Label()
        Me.dtpToMonth = New System.Windows.Forms.DateTimePicker()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblProDet = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.lblEmo = New System.Windows.Forms.Label()
        Me.ugeeMonthlyReport = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.ugMonthlyReport = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnDates = New System.Windows.Forms.Button()
        Me.cmsMonthlyReport = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiThisMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLastMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiQuaterly = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHalfYearly = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiYearly = New System.Windows.Forms.ToolStripMenuItem()
        Me.ttMonthlyReport = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboTeam = New System.Windows.Forms.ComboBox()
        Me.lblTeam = New System.Windows.Forms.Label()
        Me.tsMonthlyReport.SuspendLayout()
        CType(Me.grdMonthlyReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.ugMonthlyReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsMonthlyReport.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMonthlyReport
        '
        Me.tsMonthlyReport.BackColor = System.Drawing.Color.White
        Me.tsMonthlyReport.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMonthlyReport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.tsbExportToExcel})
        Me.tsMonthlyReport.Location = New System.Drawing.Point(0, 0)
        Me.tsMonthlyReport.Name = "tsMonthlyReport"
        Me.tsMonthlyReport.Size = New System.Drawing.Size(994, 36)
        Me.tsMonthlyReport.TabIndex = 17
        Me.tsMonthlyReport.Text = "ToolStrip"
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Image = Global.EQMS.My.Resources.Resources.close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 33)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbExportToExcel
        '
        Me.tsbExportToExcel.Image = Global.EQMS.My.Resources.Resources.excel
        Me.tsbExportToExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExportToExcel.Name = "tsbExportToExcel"
        Me.tsbExportToExcel.Size = New System.Drawing.Size(86, 33)
        Me.tsbExportToExcel.Text = "Export To Excel"
        Me.tsbExportToExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'grdMonthlyReport
        '
        Me.grdMonthlyReport.AllowUserToAddRows = False
        Me.grdMonthlyReport.AllowUserToDeleteRows = False
        Me.grdMonthlyReport.AllowUserToOrderColumns = True
        Me.grdMonthlyReport.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdMonthlyReport.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdMonthlyReport.BackgroundColor = System.Drawing.Color.White
        Me.grdMonthlyReport.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdMonthlyReport.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdMonthlyReport.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdMonthlyReport.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdMonthlyReport.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMonthlyReport.EnableHeadersVisualStyles = False
        Me.grdMonthlyReport.GridColor = System.Drawing.Color.Gray
        Me.grdMonthlyReport.Location = New System.Drawing.Point(751, 100)
        Me.grdMonthlyReport.MultiSelect = False
        Me.grdMonthlyReport.Name = "grdMonthlyReport"
        Me.grdMonthlyReport.ReadOnly = True
        Me.grdMonthlyReport.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdMonthlyReport.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdMonthlyReport.RowTemplate.Height = 18
        Me.grdMonthlyReport.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMonthlyReport.Size = New System.Drawing.Size(130, 51)
        Me.grdMonthlyReport.TabIndex = 29
        Me.grdMonthlyReport.Visible = False
        '
        'dtpFromMonth
        '
        Me.dtpFromMonth.CustomFormat = "MMM - yyyy"
        Me.dtpFromMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromMonth.Location = New System.Drawing.Point(91, 116)
        Me.dtpFromMonth.Name = "dtpFromMonth"
        Me.dtpFromMonth.Size = New System.Drawing.Size(112, 21)
        Me.dtpFromMonth.TabIndex = 1
        '
        'lblFromMonth
        '
        Me.lblFromMonth.AutoSize = True
        Me.lblFromMonth.Location = New System.Drawing.Point(22, 120)
        Me.lblFromMonth.Name = "lblFromMonth"
        Me.lblFromMonth.Size = New System.Drawing.Size(64, 13)
        Me.lblFromMonth.TabIndex = 32
        Me.lblFromMonth.Text = "From Month"
        '
        'lblToMonth
        '
        Me.lblToMonth.AutoSize = True
        Me.lblToMonth.Location = New System.Drawing.Point(209, 120)
        Me.lblToMonth.Name = "lblToMonth"
        Me.lblToMonth.Size = New System.Drawing.Size(19, 13)
        Me.lblToMonth.TabIndex = 33
        Me.lblToMonth.Text = "To"
        '
        'dtpToMonth
        '
        Me.dtpToMonth.CustomFormat = "MMM - yyyy"
        Me.dtpToMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToMonth.Location = New System.Drawing.Point(234, 116)
        Me.dtpToMonth.Name = "dtpToMonth"
        Me.dtpToMonth.Size = New System.Drawing.Size(112, 21)
        Me.dtpToMonth.TabIndex = 2
        '
        'btnShow
        '
        Me.btnShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnShow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShow.ForeColor = System.Drawing.Color.White
        Me.btnShow.Location = New System.Drawing.Point(389, 115)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(37, 23)
        Me.btnShow.TabIndex = 5
        Me.btnShow.Text = "Go"
        Me.btnShow.UseVisualStyleBackColor = False
        '
        'ugbDetails
        '
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance8
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance9
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1Etched
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftOutsideBorder
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(994, 58)
        Me.ugbDetails.TabIndex = 675
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(136, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(106, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Report"
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatAppearance.BorderSize = 0
        Me.btnNext.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Location = New System.Drawing.Point(950, 20)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(30, 26)
        Me.btnNext.TabIndex = 657
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Visible = False
        '
        'lblEmo
        '
        Me.lblEmo.AutoSize = True
        Me.lblEmo.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmo.ForeColor = System.Drawing.Color.Black
        Me.lblEmo.Location = New System.Drawing.Point(19, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(122, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Monthly"
        '
        'ugMonthlyReport
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.White
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ugMonthlyReport.DisplayLayout.Appearance = Appearance7
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance1.TextHAlignAsString = "Left"
        UltraGridColumn1.CellAppearance = Appearance1
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn1.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn1.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 52)
        UltraGridColumn1.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn1.RowLayoutColumnInfo.SpanY = 4
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.RowLayoutColumnInfo.LabelPosition = Infragistics.Win.UltraWinGrid.LabelPosition.LabelOnly
        UltraGridColumn2.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn2.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn2.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(221, 0)
        UltraGridColumn2.RowLayoutColumnInfo.SpanX = 4
        UltraGridColumn2.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3.Header.Caption = "Count"
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn3.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn3.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(97, 0)
        UltraGridColumn3.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn3.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.Header.Caption = "Value"
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn4.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn4.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(118, 0)
        UltraGridColumn4.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn4.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.RowLayoutColumnInfo.LabelPosition = Infragistics.Win.UltraWinGrid.LabelPosition.LabelOnly
        UltraGridColumn5.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn5.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn5.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(216, 0)
        UltraGridColumn5.RowLayoutColumnInfo.SpanX = 4
        UltraGridColumn5.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn6.Header.Caption = "Count"
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn6.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn6.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn6.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(98, 0)
        UltraGridColumn6.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn6.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn7.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn7.Header.Caption = "Value"
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn7.RowLayoutColumnInfo.OriginX = 8
        UltraGridColumn7.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn7.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(107, 0)
        UltraGridColumn7.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn7.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn8.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn8.RowLayoutColumnInfo.LabelPosition = Infragistics.Win.UltraWinGrid.LabelPosition.LabelOnly
        UltraGridColumn8.RowLayoutColumnInfo.OriginX = 10
        UltraGridColumn8.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn8.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(222, 0)
        UltraGridColumn8.RowLayoutColumnInfo.SpanX = 4
        UltraGridColumn8.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn9.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn9.Header.Caption = "Count"
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn9.RowLayoutColumnInfo.OriginX = 10
        UltraGridColumn9.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn9.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(101, 0)
        UltraGridColumn9.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn9.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn10.Header.Caption = "Value"
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn10.RowLayoutColumnInfo.OriginX = 12
        UltraGridColumn10.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn10.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(112, 0)
        UltraGridColumn10.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn10.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn11.Header.VisiblePosition = 10
        UltraGridColumn11.RowLayoutColumnInfo.LabelPosition = Infragistics.Win.UltraWinGrid.LabelPosition.LabelOnly
        UltraGridColumn11.RowLayoutColumnInfo.OriginX = 14
        UltraGridColumn11.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn11.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(204, 0)
        UltraGridColumn11.RowLayoutColumnInfo.SpanX = 4
        UltraGridColumn11.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn12.Header.Caption = "Count"
        UltraGridColumn12.Header.VisiblePosition = 11
        UltraGridColumn12.RowLayoutColumnInfo.OriginX = 14
        UltraGridColumn12.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn12.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(90, 0)
        UltraGridColumn12.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn12.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn13.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn13.Header.Caption = "Value"
        UltraGridColumn13.Header.VisiblePosition = 12
        UltraGridColumn13.RowLayoutColumnInfo.OriginX = 16
        UltraGridColumn13.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn13.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(117, 0)
        UltraGridColumn13.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn13.RowLayoutColumnInfo.SpanY = 2
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13})
        UltraGridBand1.SummaryFooterCaption = "Grand Summaries"
        UltraGridBand1.UseRowLayout = True
        Me.ugMonthlyReport.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.ugMonthlyReport.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.ugMonthlyReport.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.ugMonthlyReport.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.Color.Black
        Me.ugMonthlyReport.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.ugMonthlyReport.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.Gray
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Me.ugMonthlyReport.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.ugMonthlyReport.DisplayLayout.MaxColScrollRegions = 1
        Me.ugMonthlyReport.DisplayLayout.MaxRowScrollRegions = 1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ugMonthlyReport.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.Color.LightGray
        Appearance6.ForeColor = System.Drawing.Color.Black
        Me.ugMonthlyReport.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.ugMonthlyReport.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.ugMonthlyReport.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.ugMonthlyReport.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.BasedOnDataType
        Me.ugMonthlyReport.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.ugMonthlyReport.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.ugMonthlyReport.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance21.BackColor = System.Drawing.SystemColors.Window
        Me.ugMonthlyReport.DisplayLayout.Override.CardAreaAppearance = Appearance21
        Appearance20.BorderColor = System.Drawing.Color.Silver
        Appearance20.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.ugMonthlyReport.DisplayLayout.Override.CellAppearance = Appearance20
        Me.ugMonthlyReport.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.ugMonthlyReport.DisplayLayout.Override.CellPadding = 0
        Me.ugMonthlyReport.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.Gray
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance19.BorderColor = System.Drawing.SystemColors.Window
        Me.ugMonthlyReport.DisplayLayout.Override.GroupByRowAppearance = Appearance19
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(117, Byte), Integer))
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance18.FontData.SizeInPoints = 9.0!
        Appearance18.ForeColor = System.Drawing.Color.White
        Appearance18.TextHAlignAsString = "Center"
        Me.ugMonthlyReport.DisplayLayout.Override.HeaderAppearance = Appearance18
        Me.ugMonthlyReport.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.ugMonthlyReport.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BorderColor = System.Drawing.Color.Silver
        Appearance17.TextHAlignAsString = "Right"
        Me.ugMonthlyReport.DisplayLayout.Override.RowAppearance = Appearance17
        Appearance15.BackColor = System.Drawing.Color.Silver
        Appearance15.BackColor2 = System.Drawing.Color.White
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ugMonthlyReport.DisplayLayout.Override.RowSelectorAppearance = Appearance15
        Me.ugMonthlyReport.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance16.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ugMonthlyReport.DisplayLayout.Override.TemplateAddRowAppearance = Appearance16
        Me.ugMonthlyReport.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ugMonthlyReport.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ugMonthlyReport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ugMonthlyReport.Location = New System.Drawing.Point(25, 178)
        Me.ugMonthlyReport.Name = "ugMonthlyReport"
        Me.ugMonthlyReport.Size = New System.Drawing.Size(969, 476)
        Me.ugMonthlyReport.TabIndex = 676
        Me.ugMonthlyReport.Text = "UltraGrid1"
        '
        'btnDates
        '
        Me.btnDates.ContextMenuStrip = Me.cmsMonthlyReport
        Me.btnDates.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDates.ForeColor = System.Drawing.Color.Black
        Me.btnDates.Location = New System.Drawing.Point(352, 115)
        Me.btnDates.Name = "btnDates"
        Me.btnDates.Size = New System.Drawing.Size(22, 22)
        Me.btnDates.TabIndex = 4
        Me.btnDates.Text = "Q"
        Me.ttMonthlyReport.SetToolTip(Me.btnDates, "Quick Link")
        Me.btnDates.UseVisualStyleBackColor = True
        '
        'cmsMonthlyReport
        '
        Me.cmsMonthlyReport.BackColor = System.Drawing.Color.White
        Me.cmsMonthlyReport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiThisMonth, Me.tsmiLastMonth, Me.tsmiQuaterly, Me.tsmiHalfYearly, Me.tsmiYearly})
        Me.cmsMonthlyReport.Name = "cmsMonthlyReport"
        Me.cmsMonthlyReport.ShowImageMargin = False
        Me.cmsMonthlyReport.Size = New System.Drawing.Size(114, 114)
        '
        'tsmiThisMonth
        '
        Me.tsmiThisMonth.Name = "tsmiThisMonth"
        Me.tsmiThisMonth.Size = New System.Drawing.Size(113, 22)
        Me.tsmiThisMonth.Text = "This Month"
        '
        'tsmiLastMonth
        '
        Me.tsmiLastMonth.Name = "tsmiLastMonth"
        Me.tsmiLastMonth.Size = New System.Drawing.Size(113, 22)
        Me.tsmiLastMonth.Text = "Last Month"
        '
        'tsmiQuaterly
        '
        Me.tsmiQuaterly.Name = "tsmiQuaterly"
        Me.tsmiQuaterly.Size = New System.Drawing.Size(113, 22)
        Me.tsmiQuaterly.Text = "Quaterly"
        '
        'tsmiHalfYearly
        '
        Me.tsmiHalfYearly.Name = "tsmiHalfYearly"
        Me.tsmiHalfYearly.Size = New System.Drawing.Size(113, 22)
        Me.tsmiHalfYearly.Text = "Half Yearly"
        '
        'tsmiYearly
        '
        Me.tsmiYearly.Name = "tsmiYearly"
        Me.tsmiYearly.Size = New System.Drawing.Size(113, 22)
        Me.tsmiYearly.Text = "Yearly"
        '
        'cboTeam
        '
        Me.cboTeam.FormattingEnabled = True
        Me.cboTeam.Location = New System.Drawing.Point(91, 148)
        Me.cboTeam.Name = "cboTeam"
        Me.cboTeam.Size = New System.Drawing.Size(255, 21)
        Me.cboTeam.TabIndex = 3
        Me.cboTeam.Visible = False
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Location = New System.Drawing.Point(22, 151)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(33, 13)
        Me.lblTeam.TabIndex = 679
        Me.lblTeam.Text = "Team"
        Me.lblTeam.Visible = False
        '
        'frmMonthlyReport
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.cboTeam)
        Me.Controls.Add(Me.btnDates)
        Me.Controls.Add(Me.ugMonthlyReport)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.dtpToMonth)
        Me.Controls.Add(Me.lblToMonth)
        Me.Controls.Add(Me.lblFromMonth)
        Me.Controls.Add(Me.dtpFromMonth)
        Me.Controls.Add(Me.grdMonthlyReport)
        Me.Controls.Add(Me.tsMonthlyReport)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmMonthlyReport"
        Me.ShowInTaskbar = False
        Me.Text = "Monthly Report"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsMonthlyReport.ResumeLayout(False)
        Me.tsMonthlyReport.PerformLayout()
        CType(Me.grdMonthlyReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.ugMonthlyReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsMonthlyReport.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMonthlyReport As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdMonthlyReport As System.Windows.Forms.DataGridView
    Friend WithEvents dtpFromMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFromMonth As System.Windows.Forms.Label
    Friend WithEvents lblToMonth As System.Windows.Forms.Label
    Friend WithEvents dtpToMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents ugeeMonthlyReport As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents tsbExportToExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ugMonthlyReport As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnDates As System.Windows.Forms.Button
    Friend WithEvents ttMonthlyReport As System.Windows.Forms.ToolTip
    Friend WithEvents cmsMonthlyReport As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiThisMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLastMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQuaterly As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHalfYearly As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiYearly As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboTeam As System.Windows.Forms.ComboBox
    Friend WithEvents lblTeam As System.Windows.Forms.Label
End Class
