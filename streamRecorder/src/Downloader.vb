Imports System.ComponentModel
Imports System.Net

''' <summary>
''' Downloads one file from the download address (the downloadURL setting) in the background.
''' WebClient raises its events on the thread that called DownloadFile, so a form that starts the
''' download can touch its controls from the handlers.
''' </summary>
Public Class Downloader
    Public Event TransferBegin(ByVal totalSize As Long)
    Public Event BytesReceived(ByVal bytesReceived As Long)
    Public Event TransferEnd()
    Public Event TransferError(ByVal ex As System.Exception)

    Private WithEvents client As WebClient
    Private begun As Boolean

    Public Sub DownloadFile(ByVal remoteName As String, ByVal localPath As String)
        begun = False
        client = New WebClient()
        client.DownloadFileAsync(New Uri(AppConstants.downloadURL & remoteName), localPath)
    End Sub

    ' A cancelled download raises none of the events.
    Public Sub Cancel()
        If client IsNot Nothing Then client.CancelAsync()
    End Sub

    Private Sub client_DownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs) Handles client.DownloadProgressChanged
        If Not begun Then
            begun = True
            RaiseEvent TransferBegin(e.TotalBytesToReceive)
        End If
        RaiseEvent BytesReceived(e.BytesReceived)
    End Sub

    Private Sub client_DownloadFileCompleted(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs) Handles client.DownloadFileCompleted
        If e.Cancelled Then Exit Sub
        If e.Error IsNot Nothing Then
            RaiseEvent TransferError(e.Error)
        Else
            RaiseEvent TransferEnd()
        End If
    End Sub

    Public Shared Function FormatSize(ByVal bytes As Long) As String
        If bytes >= 1048576 Then Return (bytes / 1048576).ToString("0.0") & " MB"
        If bytes >= 1024 Then Return (bytes / 1024).ToString("0.0") & " KB"
        Return bytes.ToString() & " B"
    End Function
End Class
