' Declares the designer-generated half of a form that implements ITransaction: the fields for its
' labels, text boxes, grids, tab pages, buttons, tool strip and tooltip, a component container,
' and the form's own state. The constructor builds the controls, and Dispose releases the
' container before handing off to the base Form. The state is three Long ids, six DataTables
' created empty with the form, and four Boolean flags, all private to the instance. All event
' handling and data loading for these fields lives in the other part of this partial class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMyTeam
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Calling InitializeComponent is the constructor's only step, so any extra setup that reads
    ''' the control fields belongs after it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed cleanup runs only on an explicit Dispose (disposing is True), and only when
        ' components is not Nothing, so a form created without designer components avoids a
        ' NullReferenceException here.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whatever the value of disposing, so the Form still releases its
        ' window handle and child controls when the branch above was skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in the other part of this partial class attach to these controls
    ''' through Handles clauses, and assigning a new control to one of these fields moves the
    ''' handler to that control.
    ''' </summary>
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblEnqTime As System.Windows.Forms.Label
    Friend WithEvents lblEnqDate As System.Windows.Forms.Label
    Friend WithEvents lblEnquiryNo As System.Windows.Forms.Label
    ''' <summary>
    ''' TabProducts, TabAttachment, TabLink, TabStatus and tpFPT are tab pages, each declared next
    ''' to a DataGridView and a Label, and for attachments, links and FTP also next to a view
    ''' Button.
    ''' </summary>
    Friend WithEvents TabProducts As System.Windows.Forms.TabPage
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents grdProductDetails As System.Windows.Forms.DataGridView
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TabAttachment As System.Windows.Forms.TabPage
    Friend WithEvents btnViewFile As System.Windows.Forms.Button
    Friend WithEvents grdAttachment As System.Windows.Forms.DataGridView
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TabLink As System.Windows.Forms.TabPage
    Friend WithEvents bntViewLinkfile As System.Windows.Forms.Button
    Friend WithEvents grdFollowupLink As System.Windows.Forms.DataGridView
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TabStatus As System.Windows.Forms.TabPage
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
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdEnquiry As System.Windows.Forms.DataGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkShowMoreDetail As System.Windows.Forms.CheckBox
    Friend WithEvents ttMyTeam As System.Windows.Forms.ToolTip
    Friend WithEvents lblEmpName As System.Windows.Forms.Label
    Friend WithEvents lblstatusRemarks As System.Windows.Forms.Label
    Friend WithEvents tpFPT As System.Windows.Forms.TabPage
    Friend WithEvents btnViewFTPFile As System.Windows.Forms.Button
    Friend WithEvents grdFTP As System.Windows.Forms.DataGridView
    Friend WithEvents lblFTP As System.Windows.Forms.Label

#Region "Variables"
    ''' <summary>
    ''' These Long ids start at 0 when the form is constructed, so code reading them cannot tell an
    ''' unset id from a stored id of 0.
    ''' </summary>
    Dim wl_enqID As Long
    Dim wl_EmpId As Long
    Dim wl_TeamID As Long
    ''' <summary>
    ''' Each DataTable is created together with the form, so these fields are not Nothing at first
    ''' use; they start with no columns and no rows, and each form instance has its own set.
    ''' </summary>
    Dim dt_ProductDetail As New DataTable
    Dim dt_FollowUpAttachment As New DataTable()
    Dim dt_FollowupLink As New DataTable()
    Dim dt_OrderProductDetail As New DataTable
    Dim dt_FollowupDetails As New DataTable
    Dim dt_FollowupFTP As New DataTable
    ''' <summary>
    ''' Boolean fields start False, so until code assigns them these three flags read as False for
    ''' every new form.
    ''' </summary>
    Dim bw_Add As Boolean
    Dim bw_Modify As Boolean
    Dim bw_Delete As Boolean
    ''' <summary>
    ''' wb_FTP_Unable also starts False and keeps that value until it is assigned.
    ''' </summary>
    Dim wb_FTP_Unable As Boolean

#End Region
End Class
