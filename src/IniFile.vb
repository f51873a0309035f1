''' <summary>
''' A plain INI text file: [section] lines followed by key=value lines. Reads and writes the file
''' itself; a missing file, section or key gives the default.
''' </summary>
Public Class IniFile
    Private ReadOnly path As String

    Public Sub New(ByVal path As String)
        Me.path = path
    End Sub

    Private Function ReadLines() As List(Of String)
        If Not System.IO.File.Exists(path) Then Return New List(Of String)
        Return New List(Of String)(System.IO.File.ReadAllLines(path))
    End Function

    ' Index of the section's header line, or -1.
    Private Shared Function FindSection(ByVal lines As List(Of String), ByVal section As String) As Integer
        For i As Integer = 0 To lines.Count - 1
            If String.Equals(lines(i).Trim(), "[" & section & "]", StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    ' Index of the key's line within the section that starts at start, or -1.
    Private Shared Function FindKey(ByVal lines As List(Of String), ByVal start As Integer, ByVal key As String) As Integer
        For i As Integer = start + 1 To lines.Count - 1
            Dim line As String = lines(i).Trim()
            If line.StartsWith("[") Then Exit For
            Dim eq As Integer = line.IndexOf("="c)
            If eq > 0 AndAlso String.Equals(line.Substring(0, eq).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    Public Function GetString(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
        Dim lines As List(Of String) = ReadLines()
        Dim s As Integer = FindSection(lines, section)
        If s < 0 Then Return defaultValue
        Dim k As Integer = FindKey(lines, s, key)
        If k < 0 Then Return defaultValue
        Return lines(k).Substring(lines(k).IndexOf("="c) + 1).Trim()
    End Function

    Public Sub WriteString(ByVal section As String, ByVal key As String, ByVal value As String)
        Dim lines As List(Of String) = ReadLines()
        Dim s As Integer = FindSection(lines, section)
        If s < 0 Then
            lines.Add("[" & section & "]")
            lines.Add(key & "=" & value)
        Else
            Dim k As Integer = FindKey(lines, s, key)
            If k >= 0 Then
                lines(k) = key & "=" & value
            Else
                ' A new key goes after the section's last line.
                Dim e As Integer = s + 1
                While e < lines.Count AndAlso Not lines(e).Trim().StartsWith("[")
                    e += 1
                End While
                lines.Insert(e, key & "=" & value)
            End If
        End If
        System.IO.File.WriteAllLines(path, lines)
    End Sub
End Class
