''' <summary>
''' Reads and writes values in the INI text of a file such as a .PB_URL shortcut.
''' </summary>
Public Class cIniFile
    ''' <summary>
    ''' Path of the INI file; every read and write opens it again, so nothing is cached between
    ''' calls.
    ''' </summary>
    Private ReadOnly _Path As String

    Public Sub New(ByVal Path As String)
        _Path = Path
    End Sub

    Public Function GetBoolean(ByVal Section As String, ByVal Key As String, ByVal DefaultValue As Boolean) As Boolean
        Dim Value As String = GetString(Section, Key)
        ' A missing key, or any text other than true or false in any case, gives DefaultValue;
        ' "yes" returns the default.
        If Value Is Nothing OrElse Not (Value.ToLower = "true" Or Value.ToLower = "false") Then Return DefaultValue
        Return CBool(Value)
    End Function

    Public Sub WriteBoolean(ByVal Section As String, ByVal Key As String, ByVal Value As Boolean)
        WriteString(Section, Key, CStr(Value))
    End Sub

    Private Function ReadLines() As List(Of String)
        ' A missing file reads as no lines, so GetString returns Nothing and WriteString creates
        ' the file.
        If Not IO.File.Exists(_Path) Then Return New List(Of String)
        Return New List(Of String)(IO.File.ReadAllLines(_Path))
    End Function

    ''' <summary>
    ''' Returns the line index of Key inside Section, or -1; SectionEnd is where a new key would go,
    ''' or -1 when the section is missing.
    ''' </summary>
    Private Function FindKey(ByVal Lines As List(Of String), ByVal Section As String, ByVal Key As String, ByRef SectionEnd As Integer) As Integer
        Dim InSection As Boolean = False
        SectionEnd = -1
        For i As Integer = 0 To Lines.Count - 1
            Dim Line As String = Lines(i).Trim
            ' Any other section header turns InSection off, so keys under it are never matched.
            If Line.StartsWith("[") And Line.EndsWith("]") Then
                InSection = String.Equals(Line.Substring(1, Line.Length - 2).Trim, Section, StringComparison.OrdinalIgnoreCase)
                If InSection Then SectionEnd = i + 1
            ElseIf InSection Then
                ' SectionEnd is one past the section's last non-blank line, so a new key lands
                ' after the last entry and before trailing blank lines.
                If Line.Length > 0 Then SectionEnd = i + 1
                Dim Eq As Integer = Line.IndexOf("="c)
                ' Eq > 0 rules out an empty key name; the first matching line wins.
                If Eq > 0 AndAlso String.Equals(Line.Substring(0, Eq).Trim, Key, StringComparison.OrdinalIgnoreCase) Then Return i
            End If
        Next
        Return -1
    End Function

    Public Function GetString(ByVal Section As String, ByVal Key As String) As String
        Dim Lines As List(Of String) = ReadLines()
        Dim i As Integer = FindKey(Lines, Section, Key, 0)
        If i < 0 Then Return Nothing
        ' The value is everything after the first '=', trimmed, so "URL=a?b=c" gives "a?b=c".
        Return Lines(i).Substring(Lines(i).IndexOf("="c) + 1).Trim
    End Function

    Private Sub WriteString(ByVal Section As String, ByVal Key As String, ByVal Value As String)
        Dim Lines As List(Of String) = ReadLines()
        Dim SectionEnd As Integer
        Dim i As Integer = FindKey(Lines, Section, Key, SectionEnd)
        If i >= 0 Then
            ' The whole line is rewritten, so the key takes the caller's casing.
            Lines(i) = Key & "=" & Value
        ElseIf SectionEnd >= 0 Then
            Lines.Insert(SectionEnd, Key & "=" & Value)
        Else
            ' A missing section is appended at the end of the file.
            Lines.Add("[" & Section & "]")
            Lines.Add(Key & "=" & Value)
        End If
        IO.File.WriteAllLines(_Path, Lines.ToArray)
    End Sub
End Class
