''' <summary>
''' The program's folders under the user's application-data folder, its settings file
''' ([section] and key=value lines) and the shell launch.
''' </summary>
Public Module AppPaths
    Public dataFolder As String
    Public settingsFile As String
    Public downloadFolder As String

    ''' <summary>
    ''' Must run before ReadSetting or WriteSetting, which use settingsFile. Every folder path ends
    ''' with the separator, so file names are appended directly. CreateDirectory also creates
    ''' dataFolder as a parent, and it accepts folders that already exist.
    ''' </summary>
    Public Sub Initialize()
        Dim sep As Char = IO.Path.DirectorySeparatorChar
        dataFolder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "streamRecorder") & sep
        settingsFile = dataFolder & "settings.ini"
        AppConstants.StreamListFile = dataFolder & "channels.xml"
        AppConstants.libraryFile = dataFolder & "library.xml"
        AppConstants.cover_directory = dataFolder & "covers" & sep
        downloadFolder = dataFolder & "downloads" & sep
        IO.Directory.CreateDirectory(AppConstants.cover_directory)
        IO.Directory.CreateDirectory(downloadFolder)
    End Sub

    ''' <summary>
    ''' With no file the list is empty, so every read returns its default and the first write
    ''' creates the file.
    ''' </summary>
    Private Function ReadLines() As List(Of String)
        If IO.File.Exists(settingsFile) Then
            Return New List(Of String)(IO.File.ReadAllLines(settingsFile))
        End If
        Return New List(Of String)
    End Function

    ''' <summary>
    ''' Finds the key's line in the section (keyLine, -1 when missing) and the index after the
    ''' section's last line (endLine, -1 when the section is missing).
    ''' </summary>
    Private Sub FindKey(ByVal lines As List(Of String), ByVal section As String, ByVal key As String, ByRef keyLine As Integer, ByRef endLine As Integer)
        ' Both tests run on trimmed lines. The section name must match exactly, with case. A key
        ' matches only as "key=" at the line start, so "ab=1" is not key "a". For example,
        ' "[settings]", "x=1", "", "[merge]" gives endLine 2 for settings: blank lines never move
        ' endLine.
        Dim inSection As Boolean = False
        keyLine = -1
        endLine = -1
        For i As Integer = 0 To lines.Count - 1
            Dim line As String = lines(i).Trim()
            If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                inSection = (line.Substring(1, line.Length - 2) = section)
                If inSection Then endLine = i + 1
            ElseIf inSection AndAlso line.Length > 0 Then
                ' Only the first match is kept. A later repeated header moves endLine to that
                ' later block.
                If keyLine < 0 AndAlso line.StartsWith(key & "=") Then keyLine = i
                endLine = i + 1
            End If
        Next
    End Sub

    Public Function ReadSetting(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
        Dim lines As List(Of String) = ReadLines()
        Dim keyLine, endLine As Integer
        FindKey(lines, section, key, keyLine, endLine)
        If keyLine < 0 Then Return defaultValue
        ' The value is everything after the first "=", trimmed. An "=" inside the value stays.
        Return lines(keyLine).Trim().Substring(key.Length + 1)
    End Function

    Public Sub WriteSetting(ByVal section As String, ByVal key As String, ByVal value As String)
        Dim lines As List(Of String) = ReadLines()
        Dim keyLine, endLine As Integer
        FindKey(lines, section, key, keyLine, endLine)
        Dim entry As String = key & "=" & value
        ' An existing line is replaced in place. A missing section is appended, with its header,
        ' at the file's end. Otherwise the entry goes after the section's last non-blank line.
        If keyLine >= 0 Then
            lines(keyLine) = entry
        ElseIf endLine < 0 Then
            lines.Add("[" & section & "]")
            lines.Add(entry)
        Else
            lines.Insert(endLine, entry)
        End If
        IO.File.WriteAllLines(settingsFile, lines.ToArray())
    End Sub

    ''' <summary>
    ''' Opens a file, program or address with the desktop's handler; 1 when it started, 0 when not.
    ''' </summary>
    Public Function LaunchFile(ByVal file As String, ByVal args As String, ByVal dir As String) As Long
        ' Any exception, such as a missing program or file, gives 0 rather than being thrown.
        Try
            Dim info As New ProcessStartInfo(file, args)
            info.UseShellExecute = True
            info.WorkingDirectory = dir
            Process.Start(info)
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function MailTo(ByVal target As String, ByVal args As String, ByVal dir As String) As Long
        ' The "mailto:" prefix makes the shell open the desktop's mail handler.
        Return LaunchFile("mailto:" & target, args, dir)
    End Function
End Module
