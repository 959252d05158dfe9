''' <summary>
''' Reads and writes one INI file the way the Windows profile calls do. Each call reads or writes the
''' file itself, so several IniFile objects open on one file stay in step. Section and key names
''' match whatever their case, and a missing file, section or key reads as "".
''' </summary>
Public Class IniFile
    Private ReadOnly path As String

    Public Sub New(ByVal INIPath As String)
        path = INIPath
    End Sub

    Public Function IniReadValue(ByVal Section As String, ByVal Key As String) As String
        Dim lines() As String = ReadLines()
        Dim sectionEnd As Integer
        Dim index As Integer = FindKey(lines, Section, Key, sectionEnd)
        If index < 0 Then Return ""
        Return lines(index).Substring(lines(index).IndexOf("="c) + 1).Trim()
    End Function

    ''' <summary>
    ''' A missing or non-numeric value reads as 0.
    ''' </summary>
    Public Function IniReadIntValue(ByVal Section As String, ByVal Key As String) As Integer
        Dim value As Integer
        Integer.TryParse(IniReadValue(Section, Key), value)
        Return value
    End Function

    ''' <summary>
    ''' Changes only this key, adding the section or the key when absent, and keeps the rest of the
    ''' file.
    ''' </summary>
    Public Sub IniWriteValue(ByVal Section As String, ByVal Key As String, ByVal Value As String)
        Dim lines As New List(Of String)(ReadLines())
        Dim sectionEnd As Integer
        Dim index As Integer = FindKey(lines.ToArray(), Section, Key, sectionEnd)
        If index >= 0 Then
            lines(index) = Key & "=" & Value
        ElseIf sectionEnd >= 0 Then
            lines.Insert(sectionEnd, Key & "=" & Value)
        Else
            lines.Add("[" & Section & "]")
            lines.Add(Key & "=" & Value)
        End If
        IO.File.WriteAllLines(path, lines.ToArray())
    End Sub

    Private Function ReadLines() As String()
        If Not IO.File.Exists(path) Then Return New String() {}
        Return IO.File.ReadAllLines(path)
    End Function

    ''' <summary>
    ''' Returns the line of the key in the first section of that name, or -1. sectionEnd is the line
    ''' after the section's last entry, or -1 when there is no such section.
    ''' </summary>
    Private Function FindKey(ByVal lines() As String, ByVal Section As String, ByVal Key As String, ByRef sectionEnd As Integer) As Integer
        Dim inSection As Boolean = False
        sectionEnd = -1
        For i As Integer = 0 To lines.Length - 1
            Dim line As String = lines(i).Trim()
            If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                If inSection Then Exit For
                inSection = String.Equals(line.Substring(1, line.Length - 2).Trim(), Section, StringComparison.OrdinalIgnoreCase)
                If inSection Then sectionEnd = i + 1
            ElseIf inSection Then
                Dim equals As Integer = line.IndexOf("="c)
                If equals > 0 AndAlso String.Equals(line.Substring(0, equals).Trim(), Key, StringComparison.OrdinalIgnoreCase) Then Return i
                If line <> "" Then sectionEnd = i + 1
            End If
        Next
        Return -1
    End Function
End Class
