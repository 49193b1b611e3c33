Imports System.Net

''' <summary>
''' Checks that the update address (the updateURL setting) answers and shows the result.
''' </summary>
Public Class CheckConnection
    Private Sub CheckConnection_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.ResultLabel.Text = AppConstants.updateURL & " ..."
        Me.ResultLabel.Refresh()
        Try
            Dim request As WebRequest = WebRequest.Create(AppConstants.updateURL)
            request.Timeout = 10000
            Using response As WebResponse = request.GetResponse()
                Me.ResultLabel.Text = AppConstants.updateURL & " : OK"
            End Using
        Catch ex As Exception
            Me.ResultLabel.Text = AppConstants.updateURL & " : " & ex.Message
        End Try
    End Sub
End Class
