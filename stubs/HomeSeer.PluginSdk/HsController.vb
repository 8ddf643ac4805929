' Stand-in for HomeSeer's own side of IHsController, handed to the plug-in by Connect. HomeSeer is
' not rebuilt: INI settings are plain files under Config/ of the working directory, as HomeSeer
' keeps Config\settings.ini, and the version HomeSeer reports is the environment variable
' HOMESEER_VERSION, 4.2.0.0 where it is not set.
Imports System.IO

Friend Class HsController
    Implements IHsController

    Public Function Version() As String Implements IHsController.Version
        Return If(Environment.GetEnvironmentVariable("HOMESEER_VERSION"), "4.2.0.0")
    End Function

    Public Function GetINISetting(section As String, key As String, defaultValue As String, fileName As String) As String Implements IHsController.GetINISetting
        Dim lines As List(Of String) = ReadLines(fileName)
        Dim sectionAt, keyAt, endAt As Integer
        Find(lines, section, key, sectionAt, keyAt, endAt)
        If keyAt < 0 Then Return defaultValue
        Return lines(keyAt).Substring(lines(keyAt).IndexOf("="c) + 1).Trim()
    End Function

    Public Sub SaveINISetting(section As String, key As String, value As String, fileName As String) Implements IHsController.SaveINISetting
        Dim lines As List(Of String) = ReadLines(fileName)
        Dim sectionAt, keyAt, endAt As Integer
        Find(lines, section, key, sectionAt, keyAt, endAt)
        If sectionAt < 0 Then
            lines.Add("[" & section & "]")
            lines.Add(key & "=" & value)
        ElseIf keyAt < 0 Then
            lines.Insert(endAt, key & "=" & value)
        Else
            lines(keyAt) = key & "=" & value
        End If
        Directory.CreateDirectory(Path.GetDirectoryName(IniPath(fileName)))
        File.WriteAllLines(IniPath(fileName), lines)
    End Sub

    Private Shared Function IniPath(fileName As String) As String
        Return Path.Combine("Config", fileName)
    End Function

    Private Shared Function ReadLines(fileName As String) As List(Of String)
        If Not File.Exists(IniPath(fileName)) Then Return New List(Of String)
        Return File.ReadAllLines(IniPath(fileName)).ToList()
    End Function

    ' Finds the line of [section], the line of key within it and the line that ends the section;
    ' -1 for what is not there. Names match in any case, as in a Windows INI file.
    Private Shared Sub Find(lines As List(Of String), section As String, key As String, ByRef sectionAt As Integer, ByRef keyAt As Integer, ByRef endAt As Integer)
        sectionAt = -1 : keyAt = -1 : endAt = lines.Count
        For i As Integer = 0 To lines.Count - 1
            Dim text As String = lines(i).Trim()
            If text.StartsWith("[") Then
                If sectionAt >= 0 Then endAt = i : Return
                If String.Equals(text.Trim("["c, "]"c), section, StringComparison.OrdinalIgnoreCase) Then sectionAt = i
            ElseIf sectionAt >= 0 AndAlso keyAt < 0 AndAlso text.Contains("=") AndAlso String.Equals(text.Split("="c)(0).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                keyAt = i
            End If
        Next
    End Sub
End Class
