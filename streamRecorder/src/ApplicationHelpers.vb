''' <summary>
''' Small helpers for main and the options dialog: pictures, the tree's icons, times and folders.
''' </summary>
Public Module ApplicationHelpers

    ''' <summary>
    ''' Loads a picture without keeping its file open, so the file can be overwritten while the
    ''' picture is shown.
    ''' </summary>
    Public Function LoadBitmap(ByVal path As String) As Bitmap
        Using stream As New IO.MemoryStream(IO.File.ReadAllBytes(path))
            Using img As Image = Image.FromStream(stream)
                Return New Bitmap(img)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' The tree icon of the stream uid: its cached cover (cover_directory &amp; uid &amp; ".jpg"),
    ''' added to list under the key uid the first time it is found, or defaultIdx while the
    ''' stream has no cached cover.
    ''' </summary>
    Public Function GetOrAddImageIndex(ByVal defaultIdx As Integer, ByVal list As ImageList, ByVal uid As String) As Integer
        If list.Images.ContainsKey(uid) Then Return list.Images.IndexOfKey(uid)
        Dim coverFile As String = AppConstants.cover_directory & uid & ".jpg"
        If Not IO.File.Exists(coverFile) Then Return defaultIdx
        list.Images.Add(uid, LoadBitmap(coverFile))
        Return list.Images.IndexOfKey(uid)
    End Function

    ''' <summary>
    ''' A number of seconds as h:mm:ss from one hour on, as mm:ss below.
    ''' </summary>
    Public Function FormatDuration(ByVal seconds As Integer) As String
        Dim h As Integer = seconds \ 3600
        Dim m As Integer = (seconds Mod 3600) \ 60
        Dim s As Integer = seconds Mod 60
        If h > 0 Then Return String.Format("{0}:{1:00}:{2:00}", h, m, s)
        Return String.Format("{0:00}:{1:00}", m, s)
    End Function

    ''' <summary>
    ''' Appends the platform's directory separator to a folder path that does not end with it.
    ''' </summary>
    Public Sub EnsureTrailingSeparator(ByRef path As String)
        If String.IsNullOrEmpty(path) Then Exit Sub
        If Not path.EndsWith(IO.Path.DirectorySeparatorChar) Then path &= IO.Path.DirectorySeparatorChar
    End Sub
End Module
