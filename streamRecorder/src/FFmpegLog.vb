''' <summary>
''' Class whose only Load handler is empty, adding no behavior here.
''' </summary>
Public Class FFmpegLog

    Private Sub FFmpegLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
