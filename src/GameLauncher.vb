Namespace Launcher

    ''' <summary>
    ''' Writes the game's INI file, in managed code, as Windows' profile-string writing does.
    ''' </summary>
    Public Class GameLauncher

        Private Shared iniPath As String

        ''' <summary>
        ''' Names the INI file that the following SaveToINI calls write to.
        ''' </summary>
        Public Shared Sub GetINI(ByVal path As String)
            iniPath = path
        End Sub

        ''' <summary>
        ''' Sets key=value in [section]: the key's value is replaced where it is there, else the key is
        ''' added at the end of the section, else the section at the end of the file, which is made
        ''' where it is missing. Names match without regard to case; every other line stays.
        ''' </summary>
        Public Shared Sub SaveToINI(ByVal section As String, ByVal key As String, ByVal value As String)
            Dim lines As New List(Of String)
            If IO.File.Exists(iniPath) Then lines.AddRange(IO.File.ReadAllLines(iniPath))
            Dim sectionAt As Integer = lines.FindIndex(Function(l) String.Equals(l.Trim(), "[" & section & "]", StringComparison.OrdinalIgnoreCase))
            If sectionAt < 0 Then
                lines.Add("[" & section & "]")
                sectionAt = lines.Count - 1
            End If
            Dim insertAt As Integer = sectionAt + 1
            For i As Integer = sectionAt + 1 To lines.Count - 1
                Dim line As String = lines(i).Trim()
                If line.StartsWith("[") Then Exit For
                If line.Contains("=") AndAlso String.Equals(line.Split("="c)(0).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                    lines.RemoveAt(i)
                    insertAt = i
                    Exit For
                End If
                If line <> "" Then insertAt = i + 1
            Next
            lines.Insert(insertAt, key & "=" & value)
            IO.File.WriteAllText(iniPath, String.Join(vbCrLf, lines) & vbCrLf)
        End Sub
    End Class
End Namespace
