Public Class stream
    Public title As String
    Public swfURL As String
    Public link As String
    Public pageURL As String
    Public playPath As String
    Public language As String
    Public xtra As String
    Public swfVfy As String
    Public description As String
    Public imgURL As String
    Public uid As String
    Public favorite As Boolean

    Public Function getPlayingString() As String
        Dim inValue As String = Me.link
        If Me.swfVfy.Length > 0 Then inValue += " swfVfy=" & Me.swfVfy
        If Me.swfURL.Length > 0 Then inValue += " swfURL=" & Me.swfURL
        If Me.pageURL.Length > 0 Then inValue += " pageURL=" & Me.pageURL
        If Me.playPath.Length > 0 Then inValue += " playPath=" & Me.playPath
        If Me.xtra.Length > 0 Then inValue += " " & Me.xtra
        Return inValue
    End Function

    Public Function getRecordingString() As String
        Dim inValue As String = "-v -o " & Chr(34) & Me.link
        If Me.swfVfy.Length > 0 Then inValue += Chr(34) & " swfVfy " & Me.swfVfy
        If Me.swfURL.Length > 0 Then inValue += Chr(34) & " swfVfy " & Me.swfURL
        If Me.pageURL.Length > 0 Then inValue += Chr(34) & " pageUrl " & Me.pageURL
        If Me.playPath.Length > 0 Then inValue += Chr(34) & " playpath " & Me.playPath
        If Me.xtra.Length > 0 Then inValue += Chr(34) & " " & Me.xtra
        inValue += " --hashes"
        Return inValue
    End Function

    Public Function getExtPlayingString() As String
        Dim inValue As String = "/c streamripper " & Me.link
        If Me.swfVfy.Length > 0 Then inValue += Chr(34) & " swfVfy " & Me.swfVfy
        If Me.swfURL.Length > 0 Then inValue += Chr(34) & " swfVfy " & Me.swfURL
        If Me.pageURL.Length > 0 Then inValue += Chr(34) & " pageUrl " & Me.pageURL
        If Me.playPath.Length > 0 Then inValue += Chr(34) & " playpath " & Me.playPath
        If Me.xtra.Length > 0 Then inValue += Chr(34) & " " & Me.xtra & "&address"
        inValue = inValue + " session_only " & AppConstants.PlayingTrailer & ""
        Return inValue
    End Function
End Class
