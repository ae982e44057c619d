''' <summary>
''' Reads and writes INI files in managed code, as Windows' profile functions do, for config.ini.
''' </summary>
Module IniFile

    ''' <summary>
    ''' Returns the value of the key in the section, or "" when it is absent.
    ''' </summary>
    Public Function ReadIni(ByVal file As String, ByVal section As String, ByVal key As String) As String
        Dim lines As New List(Of String)(IO.File.ReadAllLines(file))
        Dim index As Integer = FindKey(lines, section, key, Nothing)
        If index < 0 Then Return ""
        Return lines(index).Substring(lines(index).IndexOf("=") + 1).Trim()
    End Function

    ''' <summary>
    ''' Sets the key in the section, adding the key or the section when missing; every other line
    ''' stays as it was.
    ''' </summary>
    Public Sub WriteIni(ByVal file As String, ByVal section As String, ByVal key As String, ByVal value As String)
        Dim lines As New List(Of String)(IO.File.ReadAllLines(file))
        Dim sectionEnd As Integer
        Dim index As Integer = FindKey(lines, section, key, sectionEnd)
        If index >= 0 Then
            lines(index) = key & "=" & value
        ElseIf sectionEnd >= 0 Then
            lines.Insert(sectionEnd, key & "=" & value)
        Else
            lines.Add("[" & section & "]")
            lines.Add(key & "=" & value)
        End If
        IO.File.WriteAllLines(file, lines.ToArray())
    End Sub

    ''' <summary>
    ''' Returns the index of the key's line in the section, or -1. sectionEnd is the index after
    ''' the section's last line that is not blank, or -1 when the section is missing.
    ''' </summary>
    Private Function FindKey(ByVal lines As List(Of String), ByVal section As String, ByVal key As String, ByRef sectionEnd As Integer) As Integer
        Dim inSection As Boolean = False
        sectionEnd = -1
        For i As Integer = 0 To lines.Count - 1
            Dim text As String = lines(i).Trim()
            If text Like "[[]*]" Then
                inSection = String.Equals(text.Substring(1, text.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase)
            End If
            If inSection And text <> "" Then
                sectionEnd = i + 1
                Dim equals As Integer = text.IndexOf("=")
                If equals > 0 AndAlso String.Equals(text.Substring(0, equals).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return i
            End If
        Next
        Return -1
    End Function
End Module
