''' <summary>
''' An INI file (system.dat) read and written directly. Sections and keys are matched without
''' regard to case, as Windows does; WriteString creates the file, section or key where missing
''' and keeps the rest of the file as it was.
''' </summary>
Public Class ClsIniFile

    Private ReadOnly sPath As String

    Public Sub New(ByVal path As String)
        sPath = path
    End Sub

    Private Function ReadLines() As List(Of String)
        If File.Exists(sPath) Then Return New List(Of String)(File.ReadAllLines(sPath))
        Return New List(Of String)
    End Function

    ''' <summary>The index of the section's header line, or -1.</summary>
    Private Shared Function FindSection(ByVal lines As List(Of String), ByVal section As String) As Integer
        For i As Integer = 0 To lines.Count - 1
            If String.Compare(lines(i).Trim(), "[" & section & "]", True) = 0 Then Return i
        Next
        Return -1
    End Function

    ''' <summary>The index of the key's line within the section that starts at header, or -1.</summary>
    Private Shared Function FindKey(ByVal lines As List(Of String), ByVal header As Integer, ByVal key As String) As Integer
        For i As Integer = header + 1 To lines.Count - 1
            Dim sLine As String = lines(i).Trim()
            If sLine.StartsWith("[") Then Exit For
            Dim nEq As Integer = sLine.IndexOf("="c)
            If nEq > 0 AndAlso String.Compare(sLine.Substring(0, nEq).Trim(), key, True) = 0 Then Return i
        Next
        Return -1
    End Function

    Public Function GetString(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
        Dim lines As List(Of String) = ReadLines()
        Dim header As Integer = FindSection(lines, section)
        If header < 0 Then Return defaultValue
        Dim nLine As Integer = FindKey(lines, header, key)
        If nLine < 0 Then Return defaultValue
        Return lines(nLine).Substring(lines(nLine).IndexOf("="c) + 1).Trim()
    End Function

    ''' <summary>The key's value as a number; the default where it is missing or not a number.</summary>
    Public Function GetInteger(ByVal section As String, ByVal key As String, ByVal defaultValue As Integer) As Integer
        Dim sValue As String = GetString(section, key, "")
        If IsNumeric(sValue) Then Return CInt(sValue)
        Return defaultValue
    End Function

    Public Sub WriteString(ByVal section As String, ByVal key As String, ByVal value As String)
        Dim lines As List(Of String) = ReadLines()
        Dim header As Integer = FindSection(lines, section)
        If header < 0 Then
            lines.Add("[" & section & "]")
            lines.Add(key & "=" & value)
        Else
            Dim nLine As Integer = FindKey(lines, header, key)
            If nLine >= 0 Then
                lines(nLine) = key & "=" & value
            Else
                lines.Insert(header + 1, key & "=" & value)
            End If
        End If
        File.WriteAllLines(sPath, lines.ToArray())
    End Sub

End Class
