' Stand-in for the Windows API functions that mdlCapricorn declared (kernel32 GetPrivateProfileString
' and WritePrivateProfileString, shell32 ShellExecute, user32 SetWindowPos), which cannot be called
' through Declare under Mono: the same names and parameters, in managed code.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Text

Module Win32Api

    Private Function IniPath(ByVal fileName As String) As String
        Return fileName.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    Private Function IniLines(ByVal fileName As String) As List(Of String)
        If Not File.Exists(IniPath(fileName)) Then Return New List(Of String)
        Return New List(Of String)(File.ReadAllLines(IniPath(fileName), Encoding.UTF8))
    End Function

    Private Function SectionName(ByVal line As String) As String
        line = line.Trim()
        If line.StartsWith("[") AndAlso line.EndsWith("]") Then Return line.Substring(1, line.Length - 2).Trim()
        Return Nothing
    End Function

    ''' <summary>Finds the line of the key in the section: -1 when missing; sectionEnd is the line after the section, or -1 without one.</summary>
    Private Function FindKey(ByVal lines As List(Of String), ByVal section As String, ByVal key As String, ByRef sectionEnd As Integer) As Integer
        Dim inSection As Boolean = False
        sectionEnd = -1
        For i As Integer = 0 To lines.Count - 1
            Dim name As String = SectionName(lines(i))
            If name IsNot Nothing Then
                If inSection Then Return -1
                inSection = String.Equals(name, section, StringComparison.OrdinalIgnoreCase)
                If inSection Then sectionEnd = i + 1
            ElseIf inSection Then
                If lines(i).Trim() <> "" Then sectionEnd = i + 1
                Dim eq As Integer = lines(i).IndexOf("="c)
                If eq > 0 AndAlso String.Equals(lines(i).Substring(0, eq).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Unlike the Windows call, a Nothing section or key does not list the names, and the value
    ''' comes back as a new string ending in Chr(0) instead of filling the caller's buffer.
    ''' </summary>
    Public Function GetPrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim lines As List(Of String) = IniLines(lpFileName)
        Dim sectionEnd As Integer
        Dim i As Integer = FindKey(lines, lpAppName, lpKeyName, sectionEnd)
        Dim value As String = If(lpDefault, "")
        If i >= 0 Then value = lines(i).Substring(lines(i).IndexOf("="c) + 1).Trim()
        If value.Length > nSize - 1 Then value = value.Substring(0, Math.Max(0, nSize - 1))
        lpReturnedString = value & Chr(0)
        Return value.Length
    End Function

    ''' <summary>
    ''' A Nothing lpString writes "key=" here, where Windows deletes the key.
    ''' </summary>
    Public Function WritePrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        Try
            Dim lines As List(Of String) = IniLines(lpFileName)
            Dim sectionEnd As Integer
            Dim i As Integer = FindKey(lines, lpAppName, lpKeyName, sectionEnd)
            Dim line As String = lpKeyName & "=" & lpString
            If i >= 0 Then
                lines(i) = line
            ElseIf sectionEnd >= 0 Then
                lines.Insert(sectionEnd, line)
            Else
                lines.Add("[" & lpAppName & "]")
                lines.Add(line)
            End If
            File.WriteAllLines(IniPath(lpFileName), lines, New UTF8Encoding(False))
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>Opens the file or address with the desktop's opener (xdg-open); above 32 is success, 2 a missing file.</summary>
    Public Function ShellExecute(ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
        ' lpParameters, lpDirectory and nShowCmd are ignored, and success always returns 42.
        Console.WriteLine("ShellExecute: " & lpOperation & " " & lpFile)
        If Not lpFile.Contains("://") AndAlso Not File.Exists(IniPath(lpFile)) Then Return 2
        Try
            Process.Start(New ProcessStartInfo("xdg-open", """" & IniPath(lpFile) & """") With {.UseShellExecute = False})
            Return 42
        Catch ex As Exception
            Return 2
        End Try
    End Function

    ''' <summary>
    ''' Only TopMost follows hWndInsertAfter; position, size and flags are ignored, unlike Windows.
    ''' </summary>
    Public Function SetWindowPos(ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
        Dim form As Form = TryCast(Control.FromHandle(New IntPtr(hwnd)), Form)
        If form Is Nothing Then Return 0
        form.TopMost = (hWndInsertAfter = -1)
        Return 1
    End Function
End Module
