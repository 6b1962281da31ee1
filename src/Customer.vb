Imports System.Drawing.Design
Imports System.ComponentModel

''' <summary>
''' Property-grid editor that opens modally, which gives the property a browse button. The global
''' gs_Dialog chooses what it shows.
''' </summary>
Class FilteredFileNameEditor
    Inherits UITypeEditor
    Dim ofd As New OpenFileDialog()

    Public Overloads Overrides Function GetEditStyle(ByVal context As ITypeDescriptorContext) As UITypeEditorEditStyle
        Return UITypeEditorEditStyle.Modal
    End Function


    Public Overloads Overrides Function EditValue(ByVal context As ITypeDescriptorContext, ByVal provider As IServiceProvider, ByVal value As Object) As Object
        ' For "DMS" and for "Backup", the folder browser starts at the current path. The dialog
        ' result is ignored, so cancelling leaves that starting path in place and returns it
        ' unchanged.
        If gs_Dialog = "DMS" Then
            Dim D As New FolderBrowserDialog
            If Not value Is Nothing Then
                D.SelectedPath = CStr(value)
            End If
            D.ShowDialog()

            If Not D.SelectedPath = "" Then
                Return D.SelectedPath
            End If
        ElseIf gs_Dialog = "Backup" Then
            Dim dig As New FolderBrowserDialog
            If Not value Is Nothing Then
                dig.SelectedPath = CStr(value)
            End If
            dig.ShowDialog()

            If Not dig.SelectedPath = "" Then
                Return dig.SelectedPath
            End If
        End If


        ' Any other gs_Dialog value, or an empty path, falls to the base editor, which returns the
        ' value as it was given.
        Return MyBase.EditValue(context, provider, value)

    End Function
End Class

Public Class Customer
    Private mpath As String

    ''' <summary>
    ''' Attaches the folder editor above to DMS_Path, so the property grid shows a browse button for
    ''' it.
    ''' </summary>
    <Editor(GetType(FilteredFileNameEditor), _
    GetType(UITypeEditor))> _
    Public Property DMS_Path() As String
        Get
            Return mpath
        End Get
        Set(ByVal value As String)
            mpath = value
        End Set
    End Property

End Class
