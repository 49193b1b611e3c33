''' <summary>
''' Tells that the channel-list file (AppConstants.configfile) is missing or unreadable.
''' </summary>
Public Class frmNoConfigFile
End Class
