''' <summary>
''' Tells that the channel-list file (AppConstants.StreamListFile) is missing or unreadable.
''' </summary>
Public Class frmNoConfigFile
End Class
