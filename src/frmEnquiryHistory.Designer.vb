<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnquiryHistory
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

    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents lblStatuss As System.Windows.Forms.Label
    Friend WithEvents ultraSearchGrpBox As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel1 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblSRegion As System.Windows.Forms.Label
    Friend WithEvents lblSCusType As System.Windows.Forms.Label
    Friend WithEvents lblSWebsite As System.Windows.Forms.Label
    Friend WithEvents lblSEmail As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboSRegion As System.Windows.Forms.ComboBox
    Friend WithEvents cboSCustomerType As System.Windows.Forms.ComboBox
    Friend WithEvents txtSWebsite As System.Windows.Forms.TextBox
    Friend WithEvents txtSEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtSMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents txtSTelephone As System.Windows.Forms.TextBox
    Friend WithEvents txtSAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtSContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents txtSName As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents grpboxNextFollowupDetails As System.Windows.Forms.GroupBox
    Friend WithEvents txtNextFollowupTime As System.Windows.Forms.TextBox
    Friend WithEvents txtNextFollowupRemarks As System.Windows.Forms.TextBox
    Friend WithEvents txtNextFollowupDate As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtRegion As System.Windows.Forms.TextBox
    Friend WithEvents lblRegion As System.Windows.Forms.Label
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lstProdEnquiry As System.Windows.Forms.ListBox
    Friend WithEvents grdFollowUp As System.Windows.Forms.DataGridView
    Friend WithEvents lblProEnquiryFor As System.Windows.Forms.Label
    Friend WithEvents txtEnqContact As System.Windows.Forms.TextBox
    Friend WithEvents txtEnqEmailid As System.Windows.Forms.TextBox
    Friend WithEvents txtEnqTeleNo As System.Windows.Forms.TextBox
    Friend WithEvents txtEnqName As System.Windows.Forms.TextBox
    Friend WithEvents lblEmailId As System.Windows.Forms.Label
    Friend WithEvents lblTelephone As System.Windows.Forms.Label
    Friend WithEvents lblContactPerson As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents dtpClosureDate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblClosureDate As System.Windows.Forms.Label
    Friend WithEvents txtEnqTime As System.Windows.Forms.TextBox
    Friend WithEvents txtEnqDate As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomerType As System.Windows.Forms.TextBox
    Friend WithEvents txtPromoNo As System.Windows.Forms.TextBox
    Friend WithEvents txtPriority As System.Windows.Forms.TextBox
    Friend WithEvents txtSource As System.Windows.Forms.TextBox
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents txtAttendedBy As System.Windows.Forms.TextBox
    Friend WithEvents txtReferredBy As System.Windows.Forms.TextBox
    Friend WithEvents lblAttendedBy As System.Windows.Forms.Label
    Friend WithEvents lblSource As System.Windows.Forms.Label
    Friend WithEvents lblPriority As System.Windows.Forms.Label
    Friend WithEvents lblReferredby As System.Windows.Forms.Label
    Friend WithEvents lblPromoNo As System.Windows.Forms.Label
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtWebsite As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailId As System.Windows.Forms.TextBox
    Friend WithEvents txtMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents txtTelNo As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtMore_ContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents txtEnquiryNo As System.Windows.Forms.TextBox
    Friend WithEvents lblCustType As System.Windows.Forms.Label
    Friend WithEvents lblWebsite As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblEnqTime As System.Windows.Forms.Label
    Friend WithEvents lblEnqDate As System.Windows.Forms.Label
    Friend WithEvents lblEnquiryNo As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents grdProductDetails As System.Windows.Forms.DataGridView
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnViewFile As System.Windows.Forms.Button
    Friend WithEvents grdAttachment As System.Windows.Forms.DataGridView
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents bntViewLinkfile As System.Windows.Forms.Button
    Friend WithEvents grdFollowupLink As System.Windows.Forms.DataGridView
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtStatusDate As System.Windows.Forms.TextBox
    Friend WithEvents txtReason As System.Windows.Forms.TextBox
    Friend WithEvents txtOstatus As System.Windows.Forms.TextBox
    Friend WithEvents grdOrderProduct As System.Windows.Forms.DataGridView
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtIncentive As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents txtAmountPaid As System.Windows.Forms.TextBox
    Friend WithEvents grpPayment As System.Windows.Forms.GroupBox
    Friend WithEvents txtPaymentdate As System.Windows.Forms.TextBox
    Friend WithEvents txtPaymentType As System.Windows.Forms.TextBox
    Friend WithEvents txtChequeNo As System.Windows.Forms.TextBox
    Friend WithEvents txtPaymentRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtStatusRemarks As System.Windows.Forms.TextBox
    Friend WithEvents lblReason As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblDateStatus As System.Windows.Forms.Label
    Friend WithEvents grdEnquiry As System.Windows.Forms.DataGridView
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ErrEnquiry As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblstatusRemarks As System.Windows.Forms.Label
    Friend WithEvents btnViewFTP As System.Windows.Forms.Button
    Friend WithEvents grdFTP As System.Windows.Forms.DataGridView
    Friend WithEvents lblFTP As System.Windows.Forms.Label
    Friend WithEvents lblQuotation As System.Windows.Forms.Label
    Friend WithEvents grdQuotation As System.Windows.Forms.DataGridView
    Friend WithEvents utcEnquiryHistory As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents utpcGeneral As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents utpcTeam As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents btnViewQuotation As System.Windows.Forms.Button
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblReAssignDetails As System.Windows.Forms.Label
    Friend WithEvents grdReAssign As System.Windows.Forms.DataGridView
    Friend WithEvents chkShowNextDetail As System.Windows.Forms.CheckBox
    Friend WithEvents lblSStatus As System.Windows.Forms.Label
    Friend WithEvents cboSStatus As System.Windows.Forms.ComboBox
End Class
