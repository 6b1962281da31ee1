' A Windows Forms screen that lays out controls for one enquiry: header labels for its number,
' date and time; tabs for products, attachments, follow-up links and status; and a group of
' payment fields. It also keeps the enquiry number and a product table for the form's other code
' to use. The constructor builds every control through InitializeComponent, and Dispose releases
' the designer's component container before handing off to the base form.
#Region " frmAssignEnquiryMoreDetail"
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAssignEnquiryMoreDetail
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared Friend WithEvents, so event handlers with Handles clauses anywhere
    ''' in this partial class bind to it automatically, and other code in the assembly can reach it.
    ''' </summary>
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblEnqTime As System.Windows.Forms.Label
    Friend WithEvents lblEnqDate As System.Windows.Forms.Label
    Friend WithEvents lblEnquiryNo As System.Windows.Forms.Label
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
    ''' <summary>
    ''' Holds the payment text boxes and labels as a single unit on the status tab's layout.
    ''' </summary>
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
    Friend WithEvents lblstatusRemarks As System.Windows.Forms.Label

    ''' <summary>
    ''' A Long field starts at 0 until code assigns an enquiry number.
    ''' </summary>
    Dim wl_EnquiryNo As Long
    ''' <summary>
    ''' Created along with the form, so it is never Nothing, but it starts with no columns or rows.
    ''' </summary>
    Dim dt_ProductDetail As New DataTable

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field stays Nothing
    ''' until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the container
        ' throws.
        Try
            ' The container is skipped on the finalizer path, where disposing is False, and when
            ' the designer created none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
#End Region
