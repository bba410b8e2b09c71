Imports System.IO

''' <summary>
''' Reads and writes a plain INI text file: [Section] lines, each followed by Key=Value lines.
''' Section and key names match without regard to case, and values are trimmed. A missing file or
''' key reads as the default; a write creates the file, the section or the key as needed.
''' </summary>
Module INIReadWrite

    Public Function INIRead(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, Optional ByVal DefaultValue As String = "") As String
        Dim lcol_Lines As List(Of String) = wf_ReadLines(INIPath)
        Dim ll_Line As Integer = wf_FindKey(lcol_Lines, SectionName, KeyName)
        If ll_Line < 0 Then Return DefaultValue
        Dim ls_Line As String = lcol_Lines(ll_Line)
        Return ls_Line.Substring(ls_Line.IndexOf("=") + 1).Trim()
    End Function

    Public Sub INIWrite(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal TheValue As String)
        Dim lcol_Lines As List(Of String) = wf_ReadLines(INIPath)
        Dim ll_Line As Integer = wf_FindKey(lcol_Lines, SectionName, KeyName)
        If ll_Line >= 0 Then
            lcol_Lines(ll_Line) = lcol_Lines(ll_Line).Substring(0, lcol_Lines(ll_Line).IndexOf("=") + 1) & TheValue
        Else
            Dim ll_Section As Integer = wf_FindSection(lcol_Lines, SectionName)
            If ll_Section < 0 Then
                lcol_Lines.Add("[" & SectionName & "]")
                lcol_Lines.Add(KeyName & "=" & TheValue)
            Else
                ' The key goes after the section's last non-blank line.
                Dim ll_Insert As Integer = ll_Section + 1
                For ll_Index As Integer = ll_Section + 1 To lcol_Lines.Count - 1
                    If lcol_Lines(ll_Index).Trim().StartsWith("[") Then Exit For
                    If lcol_Lines(ll_Index).Trim() <> "" Then ll_Insert = ll_Index + 1
                Next
                lcol_Lines.Insert(ll_Insert, KeyName & "=" & TheValue)
            End If
        End If
        File.WriteAllLines(INIPath, lcol_Lines.ToArray())
    End Sub

    Public Sub INIDelete(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String)
        Dim lcol_Lines As List(Of String) = wf_ReadLines(INIPath)
        Dim ll_Line As Integer = wf_FindKey(lcol_Lines, SectionName, KeyName)
        If ll_Line < 0 Then Exit Sub
        lcol_Lines.RemoveAt(ll_Line)
        File.WriteAllLines(INIPath, lcol_Lines.ToArray())
    End Sub

    Private Function wf_ReadLines(ByVal INIPath As String) As List(Of String)
        If Not File.Exists(INIPath) Then Return New List(Of String)
        Return New List(Of String)(File.ReadAllLines(INIPath))
    End Function

    Private Function wf_FindSection(ByVal Lines As List(Of String), ByVal SectionName As String) As Integer
        For ll_Index As Integer = 0 To Lines.Count - 1
            If String.Equals(Lines(ll_Index).Trim(), "[" & SectionName & "]", StringComparison.OrdinalIgnoreCase) Then Return ll_Index
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Index of the Key= line inside the section, or -1.
    ''' </summary>
    Private Function wf_FindKey(ByVal Lines As List(Of String), ByVal SectionName As String, ByVal KeyName As String) As Integer
        Dim ll_Section As Integer = wf_FindSection(Lines, SectionName)
        If ll_Section < 0 Then Return -1
        For ll_Index As Integer = ll_Section + 1 To Lines.Count - 1
            Dim ls_Line As String = Lines(ll_Index).Trim()
            If ls_Line.StartsWith("[") Then Exit For
            If ls_Line.Contains("=") AndAlso String.Equals(ls_Line.Substring(0, ls_Line.IndexOf("=")).Trim(), KeyName, StringComparison.OrdinalIgnoreCase) Then Return ll_Index
        Next
        Return -1
    End Function
End Module
