Imports System.IO

''' <summary>
''' Folder helpers shared by the main forms, the enquiry/attachment screens and the control panels.
''' </summary>
Module modUtility

    ' Folders made by wp_CreateDirectory (full paths), so that wp_DeleteDirectory removes only
    ' its own test folders and never a folder the user already had.
    Private wo_CreatedDirs As New List(Of String)

    ''' <summary>
    ''' Makes the folder. When it does not exist it is created with any missing parents (main forms
    ''' pass the backup folder, enquiry forms ...\EQMS_DMS\Enquiry\id). When it already exists the
    ''' call is a write test of a root folder: the test sub-folders the control panels write into
    ''' are made, BkTemp always (frmBackupControlPanel writes Path\BkTemp\EQMS.txt) and
    ''' EQMS_DMS\DMSTemp when EQMS_DMS is there (frmDMSControlPanel writes
    ''' Path\EQMS_DMS\DMSTemp\EQMS.txt).
    ''' </summary>
    Public Sub wp_CreateDirectory(ByVal DirPath As String)
        Dim ls_Path As String = wf_LocalPath(DirPath)
        If Not Directory.Exists(ls_Path) Then
            wp_MakeDirectory(ls_Path)
        Else
            wp_MakeDirectory(Path.Combine(ls_Path, "BkTemp"))
            If Directory.Exists(Path.Combine(ls_Path, "EQMS_DMS")) Then
                wp_MakeDirectory(Path.Combine(Path.Combine(ls_Path, "EQMS_DMS"), "DMSTemp"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes what wp_CreateDirectory made for a write test at DirPath: the BkTemp and
    ''' EQMS_DMS\DMSTemp test folders with their contents, and DirPath itself when
    ''' wp_CreateDirectory made it and it is empty again (the FTP panel's C:\temp\EQMS_DMS). A
    ''' folder this module did not make, or one holding anything else, is left alone.
    ''' </summary>
    Public Sub wp_DeleteDirectory(ByVal DirPath As String)
        Dim ls_Path As String = wf_FullPath(wf_LocalPath(DirPath))
        wp_RemoveMade(Path.Combine(ls_Path, "BkTemp"), True)
        wp_RemoveMade(Path.Combine(Path.Combine(ls_Path, "EQMS_DMS"), "DMSTemp"), True)
        wp_RemoveMade(ls_Path, False)
    End Sub

    ' Deletes a folder this module made: with its contents when WithContents, else only if empty.
    Private Sub wp_RemoveMade(ByVal DirPath As String, ByVal WithContents As Boolean)
        Dim ls_Path As String = wf_FullPath(DirPath)
        Dim ll_At As Integer = wo_CreatedDirs.FindIndex(Function(d As String) String.Compare(d, ls_Path, True) = 0)
        If ll_At < 0 Then Exit Sub
        If Directory.Exists(ls_Path) Then
            If Not WithContents AndAlso Directory.GetFileSystemEntries(ls_Path).Length > 0 Then Exit Sub
            Directory.Delete(ls_Path, WithContents)
        End If
        wo_CreatedDirs.RemoveAt(ll_At)
    End Sub

    ' Creates the folder and each missing parent, remembering every folder it made.
    Private Sub wp_MakeDirectory(ByVal DirPath As String)
        Dim ls_Path As String = wf_FullPath(DirPath)
        Dim ls_Parent As String
        If Directory.Exists(ls_Path) Then Exit Sub
        ls_Parent = Path.GetDirectoryName(ls_Path)
        If ls_Parent IsNot Nothing AndAlso ls_Parent <> "" Then wp_MakeDirectory(ls_Parent)
        Directory.CreateDirectory(ls_Path)
        wo_CreatedDirs.Add(ls_Path)
    End Sub

    Private Function wf_FullPath(ByVal DirPath As String) As String
        Return Path.GetFullPath(DirPath).TrimEnd(Path.DirectorySeparatorChar)
    End Function

    ''' <summary>
    ''' The code writes Windows paths (sl_ApplicationPath &amp; "\EQMS.ini"). Where the separator
    ''' is / (Mono on Linux) the backslashes are turned into slashes, so the file is found with or
    ''' without MONO_IOMAP.
    ''' </summary>
    Friend Function wf_LocalPath(ByVal FilePath As String) As String
        If FilePath Is Nothing Then Return FilePath
        If Path.DirectorySeparatorChar = "/"c Then Return FilePath.Replace("\"c, "/"c)
        Return FilePath
    End Function

End Module
