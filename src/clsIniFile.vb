Imports System.IO

' INI text file ([Section] and Key=Value lines); sections and keys are found without regard to case.
Public Class clsIniFile
    ''' <summary>
    ''' Every read and write reopens this file, so nothing is cached between calls.
    ''' </summary>
    Private mFileName As String

    Public Sub New(ByVal FileName As String)
        mFileName = FileName
    End Sub

    Private Function ReadLines() As List(Of String)
        ' A missing file reads as no lines, so GetString returns its default and WriteString
        ' creates the file.
        If File.Exists(mFileName) Then Return New List(Of String)(File.ReadAllLines(mFileName))
        Return New List(Of String)
    End Function

    ' Index of the key's line in the section, or -1; SectionEnd is the line after the section's last line.
    Private Function FindKey(ByVal Lines As List(Of String), ByVal Section As String, ByVal Key As String, ByRef SectionEnd As Integer) As Integer
        ' Only the first section whose name matches is searched, and the next section header after
        ' it ends the search.
        Dim inSection As Boolean = False
        SectionEnd = -1
        For i As Integer = 0 To Lines.Count - 1
            Dim line As String = Lines(i).Trim
            If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                If inSection Then Return -1
                inSection = String.Equals(line.Substring(1, line.Length - 2).Trim, Section, StringComparison.OrdinalIgnoreCase)
                If inSection Then SectionEnd = i + 1
            ElseIf inSection Then
                ' SectionEnd follows the last non-blank line, so a new key goes before trailing
                ' blank lines: a header at 3, keys at 4 and 5 and a blank line at 6 give
                ' SectionEnd 6.
                If line <> "" Then SectionEnd = i + 1
                Dim eq As Integer = line.IndexOf("="c)
                ' eq > 0 skips lines without '=' or starting with it, and the first matching key
                ' wins.
                If eq > 0 AndAlso String.Equals(line.Substring(0, eq).Trim, Key, StringComparison.OrdinalIgnoreCase) Then Return i
            End If
        Next
        Return -1
    End Function

    Public Function GetString(ByVal Section As String, ByVal Key As String, ByVal DefaultValue As String) As String
        Dim lines As List(Of String) = ReadLines()
        Dim sectionEnd As Integer
        Dim i As Integer = FindKey(lines, Section, Key, sectionEnd)
        If i < 0 Then Return DefaultValue
        Return lines(i).Substring(lines(i).IndexOf("="c) + 1).Trim
    End Function

    Public Sub WriteString(ByVal Section As String, ByVal Key As String, ByVal Value As String)
        Dim lines As List(Of String) = ReadLines()
        Dim sectionEnd As Integer
        Dim i As Integer = FindKey(lines, Section, Key, sectionEnd)
        If i >= 0 Then
            ' The rewritten line uses the caller's spelling of Key, with no spaces around '='.
            lines(i) = Key & "=" & Value
        ElseIf sectionEnd >= 0 Then
            lines.Insert(sectionEnd, Key & "=" & Value)
        Else
            ' A missing section is appended, together with its key, at the end of the file.
            lines.Add("[" & Section & "]")
            lines.Add(Key & "=" & Value)
        End If
        File.WriteAllLines(mFileName, lines.ToArray)
    End Sub
End Class
