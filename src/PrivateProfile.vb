''' <summary>
''' Reads and writes keys of an INI file, as the Windows profile functions do, in managed code.
''' </summary>
Public Class PrivateProfile

    ' Reads a key of a section into returnedString (at most size - 1 characters) and returns its
    ' length. The default is taken when the file, the section or the key is missing.
    Public Shared Function GetPrivateProfileString(ByVal appName As String, ByVal keyName As String, ByVal defaultValue As String, ByVal returnedString As System.Text.StringBuilder, ByVal size As Integer, ByVal fileName As String) As Integer
        Dim value As String = defaultValue
        Dim lines As New List(Of String)
        Dim keyIndex As Integer

        If System.IO.File.Exists(fileName) Then
            lines.AddRange(System.IO.File.ReadAllLines(fileName))
            keyIndex = FindKey(lines, FindSection(lines, appName), keyName)
            If keyIndex >= 0 Then
                value = lines(keyIndex).Substring(lines(keyIndex).IndexOf("=") + 1).Trim()
            End If
        End If
        If value.Length > size - 1 Then
            value = value.Substring(0, size - 1)
        End If
        returnedString.Length = 0
        returnedString.Append(value)
        Return value.Length
    End Function

    ' Writes a key of a section, creating the file and the section when missing and replacing
    ' the key's old value.
    Public Shared Function WritePrivateProfileString(ByVal appName As String, ByVal keyName As String, ByVal value As String, ByVal fileName As String) As Boolean
        Dim lines As New List(Of String)
        Dim sectionIndex As Integer
        Dim keyIndex As Integer

        If System.IO.File.Exists(fileName) Then
            lines.AddRange(System.IO.File.ReadAllLines(fileName))
        End If
        sectionIndex = FindSection(lines, appName)
        If sectionIndex < 0 Then
            lines.Add("[" + appName + "]")
            sectionIndex = lines.Count - 1
        End If
        keyIndex = FindKey(lines, sectionIndex, keyName)
        If keyIndex >= 0 Then
            lines(keyIndex) = keyName + "=" + value
        Else
            lines.Insert(EndOfSection(lines, sectionIndex), keyName + "=" + value)
        End If
        System.IO.File.WriteAllLines(fileName, lines)
        Return True
    End Function

    ' The line of "[appName]", or -1.
    Private Shared Function FindSection(ByVal lines As List(Of String), ByVal appName As String) As Integer
        For i As Integer = 0 To lines.Count - 1
            If String.Equals(lines(i).Trim(), "[" + appName + "]", StringComparison.OrdinalIgnoreCase) Then
                Return i
            End If
        Next
        Return -1
    End Function

    ' The line after the section's last line.
    Private Shared Function EndOfSection(ByVal lines As List(Of String), ByVal sectionIndex As Integer) As Integer
        Dim i As Integer = sectionIndex + 1
        While i < lines.Count AndAlso Not lines(i).Trim().StartsWith("[")
            i += 1
        End While
        Return i
    End Function

    ' The line of "keyName=" inside the section, or -1.
    Private Shared Function FindKey(ByVal lines As List(Of String), ByVal sectionIndex As Integer, ByVal keyName As String) As Integer
        If sectionIndex < 0 Then
            Return -1
        End If
        For i As Integer = sectionIndex + 1 To EndOfSection(lines, sectionIndex) - 1
            Dim pos As Integer = lines(i).IndexOf("=")
            If pos > 0 AndAlso String.Equals(lines(i).Substring(0, pos).Trim(), keyName, StringComparison.OrdinalIgnoreCase) Then
                Return i
            End If
        Next
        Return -1
    End Function
End Class
