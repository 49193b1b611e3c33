''' <summary>
''' The options dialog's names for the settings AppConstants holds; both name one store.
''' </summary>
Public Module AppState
    Public Property sett_useUniquePlayer As Boolean
        Get
            Return AppConstants.info_VLC_only
        End Get
        Set(ByVal value As Boolean)
            AppConstants.info_VLC_only = value
        End Set
    End Property

    Public Property sett_playerLocation As String
        Get
            Return AppConstants.PlayingTrailer
        End Get
        Set(ByVal value As String)
            AppConstants.PlayingTrailer = value
        End Set
    End Property

    Public Property sett_outputFolder As String
        Get
            Return AppConstants.OutputFolder
        End Get
        Set(ByVal value As String)
            AppConstants.OutputFolder = value
        End Set
    End Property

    Public Property sett_autoStart As Boolean
        Get
            Return AppConstants.AutoStart
        End Get
        Set(ByVal value As Boolean)
            AppConstants.AutoStart = value
        End Set
    End Property

    Public ReadOnly Property AppPath As String
        Get
            Return AppConstants.cover_directory
        End Get
    End Property

    Public Sub setsave()
        AppConstants.SaveSettings()
    End Sub
End Module
