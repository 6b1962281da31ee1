' Stands in for KellermanSoftware.SharpZipWrapper.ZipHelper, a zip wrapper that cannot be had.
' EQMS uses it for backups and restores (frmMain, frmMainEnterprise, frmMainProfessional,
' MyEditionMain): New ZipHelper, AddFilesToZip(zipFile, folder, "*.*", True, "") to archive a folder
' into a .bup file, and ExtractFilesFromZip(zipFile, folder, "") to restore one. Those two are the
' only members here; the work is handed on to SharpZipLib.
Option Strict On

Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip

Namespace KellermanSoftware.SharpZipWrapper

    Public Class ZipHelper

        ''' <summary>Writes a zip archive at ZipFileName holding the files in SourceFolder that match
        ''' FileFilter (a wildcard such as "*.*"; several may be given split by ";"), with those in
        ''' subfolders too when Recurse is True. Names in the archive are relative to SourceFolder.
        ''' A non-empty Password encrypts the entries.</summary>
        Public Sub AddFilesToZip(ByVal ZipFileName As String, ByVal SourceFolder As String,
                                 ByVal FileFilter As String, ByVal Recurse As Boolean, ByVal Password As String)
            Dim ls_ZipFile As String = Path.GetFullPath(LocalPath(ZipFileName))
            Dim ls_Source As String = Path.GetFullPath(LocalPath(SourceFolder)).TrimEnd(Path.DirectorySeparatorChar)
            If Not Directory.Exists(ls_Source) Then
                Throw New DirectoryNotFoundException("Could not find a part of the path '" & SourceFolder & "'.")
            End If
            Dim le_Search As SearchOption = If(Recurse, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly)

            ' Files matching any of the patterns, each once, in a stable order; never the archive itself.
            Dim lo_Files As New SortedSet(Of String)(StringComparer.Ordinal)
            For Each ls_Pattern As String In Patterns(FileFilter)
                For Each ls_File As String In Directory.GetFiles(ls_Source, ls_Pattern, le_Search)
                    Dim ls_Full As String = Path.GetFullPath(ls_File)
                    If ls_Full <> ls_ZipFile Then lo_Files.Add(ls_Full)
                Next
            Next

            Dim ls_ZipFolder As String = Path.GetDirectoryName(ls_ZipFile)
            If Not String.IsNullOrEmpty(ls_ZipFolder) Then Directory.CreateDirectory(ls_ZipFolder)
            Using lo_Zip As New ZipOutputStream(File.Create(ls_ZipFile))
                lo_Zip.SetLevel(6)
                If Not String.IsNullOrEmpty(Password) Then lo_Zip.Password = Password
                For Each ls_File As String In lo_Files
                    Dim lo_Entry As New ZipEntry(ZipEntry.CleanName(Relative(ls_Source, ls_File)))
                    Dim lo_Info As New FileInfo(ls_File)
                    lo_Entry.DateTime = lo_Info.LastWriteTime
                    lo_Entry.Size = lo_Info.Length
                    lo_Zip.PutNextEntry(lo_Entry)
                    Using lo_In As FileStream = File.OpenRead(ls_File)
                        lo_In.CopyTo(lo_Zip)
                    End Using
                    lo_Zip.CloseEntry()
                Next
                ' Empty subfolders are kept as folder entries so that a restore brings them back.
                If Recurse Then
                    For Each ls_Dir As String In Directory.GetDirectories(ls_Source, "*", SearchOption.AllDirectories)
                        If Directory.GetFileSystemEntries(ls_Dir).Length = 0 Then
                            lo_Zip.PutNextEntry(New ZipEntry(ZipEntry.CleanName(Relative(ls_Source, ls_Dir)) & "/"))
                            lo_Zip.CloseEntry()
                        End If
                    Next
                End If
                lo_Zip.Finish()
            End Using
        End Sub

        ''' <summary>Unpacks every entry of the zip archive ZipFileName into TargetFolder (made if it is
        ''' missing), keeping subfolders and file times and overwriting files already there. Password
        ''' opens encrypted entries; "" for none.</summary>
        Public Sub ExtractFilesFromZip(ByVal ZipFileName As String, ByVal TargetFolder As String, ByVal Password As String)
            Dim ls_ZipFile As String = LocalPath(ZipFileName)
            If Not File.Exists(ls_ZipFile) Then
                Throw New FileNotFoundException("Could not find file '" & ZipFileName & "'.", ZipFileName)
            End If
            Dim lo_Fast As New FastZip()
            lo_Fast.CreateEmptyDirectories = True
            lo_Fast.RestoreDateTimeOnExtract = True
            If Not String.IsNullOrEmpty(Password) Then lo_Fast.Password = Password
            lo_Fast.ExtractZip(ls_ZipFile, LocalPath(TargetFolder), FastZip.Overwrite.Always, Nothing, Nothing, Nothing, True)
        End Sub

        ' The callers build Windows paths with "\"; on Linux the separator is "/".
        Private Shared Function LocalPath(ByVal FilePath As String) As String
            If FilePath Is Nothing Then Throw New ArgumentNullException(NameOf(FilePath))
            If Path.DirectorySeparatorChar = "/"c Then Return FilePath.Replace("\"c, "/"c)
            Return FilePath
        End Function

        ' A Windows wildcard list ("*.*", "*.mdb;*.ldb") as patterns for Directory.GetFiles.
        ' "*.*" means every file, with or without an extension, as on Windows.
        Private Shared Function Patterns(ByVal FileFilter As String) As List(Of String)
            Dim lo_List As New List(Of String)
            For Each ls_Part As String In If(FileFilter, "").Split(";"c)
                Dim ls_Pattern As String = ls_Part.Trim()
                If ls_Pattern = "" OrElse ls_Pattern = "*.*" Then ls_Pattern = "*"
                If Not lo_List.Contains(ls_Pattern) Then lo_List.Add(ls_Pattern)
            Next
            Return lo_List
        End Function

        Private Shared Function Relative(ByVal Root As String, ByVal FullName As String) As String
            Return FullName.Substring(Root.Length).TrimStart(Path.DirectorySeparatorChar)
        End Function

    End Class

End Namespace
