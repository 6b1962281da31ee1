' Windows Forms form, implementing IMaster, whose constructor builds its controls via
' InitializeComponent and whose Dispose releases the designer's component container before the
' base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form
    Implements IMaster

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on explicit disposal and only if one was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case, so the base form's own resources are freed even without a container.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Variable Declaration"


    Private wl_EmpID As Long
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean
    Private odt_Team As DataTable
    Private odt_Employee As DataTable
    Private bw_flag As Boolean
#End Region

End Class
