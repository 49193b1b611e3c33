''' <summary>
''' Where mergechan finds the online channel XML: a folder or base address and a file name, both
''' settings, defaulting to the program's data folder.
''' </summary>
Public Module BelleraConf
    Public ReadOnly Property cPath As String
        Get
            Return AppPaths.ReadSetting("merge", "path", AppPaths.dataFolder)
        End Get
    End Property

    Public ReadOnly Property online_xml_file As String
        Get
            Return AppPaths.ReadSetting("merge", "file", "channels-online.xml")
        End Get
    End Property
End Module
