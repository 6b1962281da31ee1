Imports System.IO

''' <summary>
''' Plain INI text read and written by the program itself (no Windows API). Sections and keys are
''' matched without regard to case; a line starting with ; or # is a comment. The file is written
''' with CR LF line ends.
''' </summary>
Module INIReadWrite

    ''' <summary>
    ''' Sets key=value under [section], replacing the key if it is there, adding the section and
    ''' the file if they are not. For example INIWrite(sl_INIPath, "App", "Path", "C:\EQMS").
    ''' </summary>
    Public Sub INIWrite(ByVal IniPath As String, ByVal Section As String, ByVal Key As String, ByVal Value As String)
        Dim ls_File As String = wf_LocalPath(IniPath)
        Dim lo_Lines As New List(Of String)
        Dim ll_Line As Integer
        Dim ll_SectionAt As Integer = -1
        Dim ll_InsertAt As Integer = -1
        Dim ls_Name As String
        Dim ls_NewLine As String

        If Value Is Nothing Then Value = ""
        ls_NewLine = Key & "=" & Value

        If File.Exists(ls_File) Then lo_Lines.AddRange(File.ReadAllLines(ls_File))

        For ll_Line = 0 To lo_Lines.Count - 1
            ls_Name = wf_SectionName(lo_Lines(ll_Line))
            If ls_Name IsNot Nothing Then
                ' A later section ends the one being written.
                If ll_SectionAt >= 0 Then Exit For
                If String.Compare(ls_Name, Section, True) = 0 Then
                    ll_SectionAt = ll_Line
                    ll_InsertAt = ll_Line + 1
                End If
            ElseIf ll_SectionAt >= 0 Then
                If String.Compare(wf_KeyName(lo_Lines(ll_Line)), Key, True) = 0 Then
                    lo_Lines(ll_Line) = ls_NewLine
                    wp_WriteLines(ls_File, lo_Lines)
                    Exit Sub
                End If
                ' New keys go after the last non-blank line of the section.
                If lo_Lines(ll_Line).Trim <> "" Then ll_InsertAt = ll_Line + 1
            End If
        Next

        If ll_SectionAt >= 0 Then
            lo_Lines.Insert(ll_InsertAt, ls_NewLine)
        Else
            If lo_Lines.Count > 0 AndAlso lo_Lines(lo_Lines.Count - 1).Trim <> "" Then lo_Lines.Add("")
            lo_Lines.Add("[" & Section & "]")
            lo_Lines.Add(ls_NewLine)
        End If
        wp_WriteLines(ls_File, lo_Lines)
    End Sub

    ''' <summary>
    ''' The value of key under [section], trimmed and without surrounding double quotes; Nothing
    ''' when the file, the section or the key is missing.
    ''' </summary>
    Public Function INIRead(ByVal IniPath As String, ByVal Section As String, ByVal Key As String) As String
        Dim ls_File As String = wf_LocalPath(IniPath)
        Dim lb_InSection As Boolean = False
        Dim ls_Name As String
        Dim ls_Value As String
        Dim ll_Pos As Integer

        If Not File.Exists(ls_File) Then Return Nothing
        For Each ls_Line As String In File.ReadAllLines(ls_File)
            ls_Name = wf_SectionName(ls_Line)
            If ls_Name IsNot Nothing Then
                lb_InSection = (String.Compare(ls_Name, Section, True) = 0)
            ElseIf lb_InSection AndAlso String.Compare(wf_KeyName(ls_Line), Key, True) = 0 Then
                ll_Pos = ls_Line.IndexOf("="c)
                ls_Value = ls_Line.Substring(ll_Pos + 1).Trim
                If ls_Value.Length >= 2 AndAlso ls_Value.StartsWith("""") AndAlso ls_Value.EndsWith("""") Then
                    ls_Value = ls_Value.Substring(1, ls_Value.Length - 2)
                End If
                Return ls_Value
            End If
        Next
        Return Nothing
    End Function

    ' "[App]" gives "App"; any other line gives Nothing.
    Private Function wf_SectionName(ByVal Line As String) As String
        Dim ls_Line As String = Line.Trim
        If ls_Line.StartsWith("[") AndAlso ls_Line.EndsWith("]") Then Return ls_Line.Substring(1, ls_Line.Length - 2).Trim
        Return Nothing
    End Function

    ' "Path = C:\EQMS" gives "Path"; comments and lines without = give "".
    Private Function wf_KeyName(ByVal Line As String) As String
        Dim ls_Line As String = Line.Trim
        Dim ll_Pos As Integer = ls_Line.IndexOf("="c)
        If ls_Line.StartsWith(";") OrElse ls_Line.StartsWith("#") OrElse ll_Pos <= 0 Then Return ""
        Return ls_Line.Substring(0, ll_Pos).Trim
    End Function

    Private Sub wp_WriteLines(ByVal FilePath As String, ByVal Lines As List(Of String))
        File.WriteAllText(FilePath, String.Join(vbCrLf, Lines.ToArray) & vbCrLf)
    End Sub

End Module
