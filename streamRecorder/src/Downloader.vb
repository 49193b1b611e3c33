Imports System.ComponentModel
Imports System.Net

''' <summary>
''' Downloads one file from the download address (the downloadURL setting) in the background.
''' WebClient raises its events on the thread that called cf, so a form that starts the
''' download can touch its controls from the handlers.
''' </summary>
Public Class Downloader
    Public Event AETransferBegin(ByVal totalSize As Long)
    ' Carries the bytes received so far.
    Public Event AETotalSize(ByVal totalSize As Long)
    Public Event AEEND()
    Public Event AETRANSFERERROR(ByVal ex As System.Exception)

    Private WithEvents client As WebClient
    Private begun As Boolean

    Public Sub cf(ByVal remoteName As String, ByVal localPath As String)
        begun = False
        client = New WebClient()
        client.DownloadFileAsync(New Uri(AppConstants.downloadURL & remoteName), localPath)
    End Sub

    ' A cancelled download raises none of the events.
    Public Sub acs()
        If client IsNot Nothing Then client.CancelAsync()
    End Sub

    Private Sub client_DownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs) Handles client.DownloadProgressChanged
        If Not begun Then
            begun = True
            RaiseEvent AETransferBegin(e.TotalBytesToReceive)
        End If
        RaiseEvent AETotalSize(e.BytesReceived)
    End Sub

    Private Sub client_DownloadFileCompleted(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs) Handles client.DownloadFileCompleted
        If e.Cancelled Then Exit Sub
        If e.Error IsNot Nothing Then
            RaiseEvent AETRANSFERERROR(e.Error)
        Else
            RaiseEvent AEEND()
        End If
    End Sub

    Public Shared Function ce(ByVal bytes As Long) As String
        If bytes >= 1048576 Then Return (bytes / 1048576).ToString("0.0") & " MB"
        If bytes >= 1024 Then Return (bytes / 1024).ToString("0.0") & " KB"
        Return bytes.ToString() & " B"
    End Function
End Class
