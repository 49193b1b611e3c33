''' <summary>
''' The program's global state: the stream list, its files and folders, the running recorders and
''' the settings main reads. LoadSettings and SaveSettings keep the settings in AppPaths' file.
''' </summary>
Public Module AppConstants
    Public DefaultState As New streamList
    ''' <summary>
    ''' Holds recordUnit objects. DownloadListControl casts each entry to recordUnit and shows entry
    ''' i in row i, so entries must keep their order.
    ''' </summary>
    Public Recorders As New ArrayList
    Public StreamListFile As String
    Public libraryFile As String
    Public cover_directory As String
    Public StreamListVersion As Integer
    Public updateURL As String
    Public downloadURL As String
    Public PlayerLocation As String
    ''' <summary>
    ''' Stored under the key "useUniquePlayer". When it is True, PlaySelected sends every stream to
    ''' the embedded player.
    ''' </summary>
    Public info_VLC_only As Boolean
    Public CloseToTray As Boolean
    Public DefaultDuration As Integer
    Public OutputFolder As String
    Public AutoStart As Boolean
    Public dc As Boolean

    ''' <summary>
    ''' AppPaths.Initialize must run first, because it sets the settingsFile and dataFolder read
    ''' here. A missing key gives the default shown. Text that CBool or CInt cannot parse throws;
    ''' for example, defaultDuration=abc throws.
    ''' </summary>
    Public Sub LoadSettings()
        info_VLC_only = CBool(AppPaths.ReadSetting("settings", "useUniquePlayer", "False"))
        PlayerLocation = AppPaths.ReadSetting("settings", "playerLocation", String.Empty)
        OutputFolder = AppPaths.ReadSetting("settings", "outputFolder", AppPaths.dataFolder & "recordings" & IO.Path.DirectorySeparatorChar)
        AutoStart = CBool(AppPaths.ReadSetting("settings", "autoStart", "False"))
        CloseToTray = CBool(AppPaths.ReadSetting("settings", "closeToTray", "True"))
        DefaultDuration = CInt(AppPaths.ReadSetting("settings", "defaultDuration", "60"))
        updateURL = AppPaths.ReadSetting("settings", "updateURL", String.Empty)
        ' updateURL and downloadURL are read here but SaveSettings does not write them, so only
        ' the settings file sets them.
        downloadURL = AppPaths.ReadSetting("settings", "downloadURL", String.Empty)
    End Sub

    ''' <summary>
    ''' Each WriteSetting rereads and rewrites the whole file. CStr writes Booleans as "True" or
    ''' "False", which CBool in LoadSettings reads back.
    ''' </summary>
    Public Sub SaveSettings()
        AppPaths.WriteSetting("settings", "useUniquePlayer", CStr(info_VLC_only))
        AppPaths.WriteSetting("settings", "playerLocation", PlayerLocation)
        AppPaths.WriteSetting("settings", "outputFolder", OutputFolder)
        AppPaths.WriteSetting("settings", "autoStart", CStr(AutoStart))
        AppPaths.WriteSetting("settings", "closeToTray", CStr(CloseToTray))
        AppPaths.WriteSetting("settings", "defaultDuration", CStr(DefaultDuration))
    End Sub
End Module
