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

        ''' <summary>Writes a zip archive at ZipFileName holding the files in SourceFolder and its
        ''' subfolders. Names in the archive are relative to SourceFolder.
        ''' EQMS passes FileFilter "*.*" (every file), Recurse True and no Password.</summary>
        Public Sub AddFilesToZip(ByVal ZipFileName As String, ByVal SourceFolder As String,
                                 ByVal FileFilter As String, ByVal Recurse As Boolean, ByVal Password As String)
            Dim ls_ZipFile As String = Path.GetFullPath(LocalPath(ZipFileName))
            Dim ls_Source As String = Path.GetFullPath(LocalPath(SourceFolder)).TrimEnd(Path.DirectorySeparatorChar)
            If Not Directory.Exists(ls_Source) Then
                Throw New DirectoryNotFoundException("Could not find a part of the path '" & SourceFolder & "'.")
            End If

            ' Every file; never the archive itself.
            Dim lo_Files As New List(Of String)
            For Each ls_File As String In Directory.GetFiles(ls_Source, "*", SearchOption.AllDirectories)
                Dim ls_Full As String = Path.GetFullPath(ls_File)
                If ls_Full <> ls_ZipFile Then lo_Files.Add(ls_Full)
            Next

            Dim ls_ZipFolder As String = Path.GetDirectoryName(ls_ZipFile)
            If Not String.IsNullOrEmpty(ls_ZipFolder) Then Directory.CreateDirectory(ls_ZipFolder)
            Using lo_Zip As New ZipOutputStream(File.Create(ls_ZipFile))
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
                For Each ls_Dir As String In Directory.GetDirectories(ls_Source, "*", SearchOption.AllDirectories)
                    If Directory.GetFileSystemEntries(ls_Dir).Length = 0 Then
                        lo_Zip.PutNextEntry(New ZipEntry(ZipEntry.CleanName(Relative(ls_Source, ls_Dir)) & "/"))
                        lo_Zip.CloseEntry()
                    End If
                Next
                lo_Zip.Finish()
            End Using
        End Sub

        ''' <summary>Unpacks every entry of the zip archive ZipFileName into TargetFolder (made if it is
        ''' missing), keeping subfolders and file times and overwriting files already there. EQMS
        ''' passes no Password.</summary>
        Public Sub ExtractFilesFromZip(ByVal ZipFileName As String, ByVal TargetFolder As String, ByVal Password As String)
            Dim ls_ZipFile As String = LocalPath(ZipFileName)
            If Not File.Exists(ls_ZipFile) Then
                Throw New FileNotFoundException("Could not find file '" & ZipFileName & "'.", ZipFileName)
            End If
            Dim lo_Fast As New FastZip()
            lo_Fast.CreateEmptyDirectories = True
            lo_Fast.RestoreDateTimeOnExtract = True
            lo_Fast.ExtractZip(ls_ZipFile, LocalPath(TargetFolder), FastZip.Overwrite.Always, Nothing, Nothing, Nothing, True)
        End Sub

        ' The callers build Windows paths with "\"; on Linux the separator is "/".
        Private Shared Function LocalPath(ByVal FilePath As String) As String
            If Path.DirectorySeparatorChar = "/"c Then Return FilePath.Replace("\"c, "/"c)
            Return FilePath
        End Function

        Private Shared Function Relative(ByVal Root As String, ByVal FullName As String) As String
            Return FullName.Substring(Root.Length).TrimStart(Path.DirectorySeparatorChar)
        End Function

    End Class

End Namespace
