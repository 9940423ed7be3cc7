Imports System.IO

''' <summary>
''' INI files beside the program, read and written in managed code: sections and keys match
''' without regard to case, a missing file, section or key gives the default, and a write adds
''' what is missing or replaces the value in place. The shell calls hand a page, file or folder to
''' the system's opener.
''' </summary>
Module IniWriter

    ''' <summary>
    ''' The section of the named settings files that setSetIni and getSetIni use.
    ''' </summary>
    Private Const SetSection As String = "settings"

    Public Function ReadValue(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
        Return ReadIni(AppSettings.SettingsFileName, section, key, defaultValue)
    End Function

    Public Sub WriteKeyValue(ByVal section As String, ByVal key As String, ByVal value As String)
        WriteIni(AppSettings.SettingsFileName, section, key, value)
    End Sub

    Public Function getSetIni(ByVal file As String, ByVal key As String, ByVal defaultValue As String) As String
        Return ReadIni(file, SetSection, key, defaultValue)
    End Function

    Public Sub setSetIni(ByVal file As String, ByVal key As String, ByVal value As String)
        WriteIni(file, SetSection, key, value)
    End Sub

    Private Function IniPath(ByVal file As String) As String
        Return Path.Combine(Application.StartupPath, file)
    End Function

    ''' <summary>
    ''' Returns the index of the key's line, or -1; sectionEnd is the index after the section's last
    ''' line, or -1 when the section is missing.
    ''' </summary>
    Private Function FindKey(ByVal lines As List(Of String), ByVal section As String, ByVal key As String, ByRef sectionEnd As Integer) As Integer
        Dim inSection As Boolean = False
        sectionEnd = -1
        For i As Integer = 0 To lines.Count - 1
            Dim line As String = lines(i).Trim()
            If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                inSection = String.Equals(line.Substring(1, line.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase)
                If inSection Then sectionEnd = i + 1
            ElseIf inSection Then
                If line.Length > 0 Then sectionEnd = i + 1
                Dim equals As Integer = line.IndexOf("="c)
                If equals > 0 AndAlso String.Equals(line.Substring(0, equals).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' The file's lines; none when it is missing.
    ''' </summary>
    Private Function IniLines(ByVal file As String) As List(Of String)
        Dim lines As New List(Of String)
        If System.IO.File.Exists(IniPath(file)) Then lines.AddRange(System.IO.File.ReadAllLines(IniPath(file)))
        Return lines
    End Function

    Private Function ReadIni(ByVal file As String, ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
        Dim lines As List(Of String) = IniLines(file)
        Dim sectionEnd As Integer
        Dim index As Integer = FindKey(lines, section, key, sectionEnd)
        If index < 0 Then Return defaultValue
        Return lines(index).Substring(lines(index).IndexOf("="c) + 1).Trim()
    End Function

    Private Sub WriteIni(ByVal file As String, ByVal section As String, ByVal key As String, ByVal value As String)
        Dim lines As List(Of String) = IniLines(file)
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
        System.IO.File.WriteAllLines(IniPath(file), lines)
    End Sub

    ''' <summary>
    ''' Hands file to the system's opener, xdg-open, which takes no parameters or folder. Like the
    ''' shell's own call, it returns a value above 32 when the opener started and 0 when it could not.
    ''' Backslashes become the system's directory separator, so that the opener gets a path that exists
    ''' here; quotes are escaped, as Mono parses the argument like a shell.
    ''' </summary>
    Public Function ShellExecute(ByVal file As String, ByVal parameters As String, ByVal directory As String) As Long
        Try
            Dim start As New ProcessStartInfo("xdg-open", Chr(34) & file.Replace("\"c, Path.DirectorySeparatorChar).Replace(Chr(34), "\" & Chr(34)) & Chr(34))
            start.UseShellExecute = False
            Process.Start(start)
            Return 33
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function OpenProgram(ByVal file As String, ByVal parameters As String, ByVal directory As String) As Long
        Return ShellExecute(file, parameters, directory)
    End Function

    Public Function OpenInFolder(ByVal file As String, ByVal directory As String, ByVal parameters As String) As Long
        Return ShellExecute(file, parameters, directory)
    End Function

End Module
