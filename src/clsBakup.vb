''' <summary>
''' Holds one backup path for a property grid, where the Editor attribute shows Backup_Path with a
''' file-name picker; the value is kept in gs_DMSPath.
''' </summary>
Public Class clsBakup

    Dim gs_Bakcup As String
    Dim gs_DMSPath As String

    ' use of a file browser control and property
    <System.ComponentModel.Editor(GetType(FilteredFileNameEditor), GetType(System.Drawing.Design.UITypeEditor))> _
    Public Property Backup_Path() As String
        Get
            Backup_Path = gs_DMSPath
        End Get
        Set(ByVal Value As String)
            gs_DMSPath = Value
        End Set
    End Property

End Class
