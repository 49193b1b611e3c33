''' <summary>
''' Table columns, icon lists and progress bar editors are built in InitializeComponent.
''' </summary>
Public Class DownloadListControl

End Class
