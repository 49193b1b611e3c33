''' <summary>
''' Holds one stream's connection details and turns them into three command-line argument strings:
''' one for playing, one for recording and one for an external player launch. Every text field is
''' read through Length, so each must be assigned, at least to an empty string, before any builder
''' is called, or a NullReferenceException follows.
''' </summary>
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
        ' Unlike the playing string, the link and each value are wrapped in double quotes
        ' (Chr(34)), and keys are separated from values by a space.
        Dim inValue As String = "-v -o " & Chr(34) & Me.link & Chr(34)
        If Me.swfVfy.Length > 0 Then inValue += " swfVfy " & Chr(34) & Me.swfVfy & Chr(34)
        If Me.swfURL.Length > 0 Then inValue += " swfUrl " & Chr(34) & Me.swfURL & Chr(34)
        If Me.pageURL.Length > 0 Then inValue += " pageUrl " & Chr(34) & Me.pageURL & Chr(34)
        If Me.playPath.Length > 0 Then inValue += " playpath " & Chr(34) & Me.playPath & Chr(34)
        If Me.xtra.Length > 0 Then inValue += " " & Chr(34) & Me.xtra & Chr(34)
        inValue += " --hashes"
        Return inValue
    End Function

    Public Function getExtPlayingString() As String
        Dim inValue As String = "/c streamripper " & Me.link
        If Me.swfVfy.Length > 0 Then inValue += " swfVfy " & Chr(34) & Me.swfVfy & Chr(34)
        If Me.swfURL.Length > 0 Then inValue += " swfUrl " & Chr(34) & Me.swfURL & Chr(34)
        If Me.pageURL.Length > 0 Then inValue += " pageUrl " & Chr(34) & Me.pageURL & Chr(34)
        If Me.playPath.Length > 0 Then inValue += " playpath " & Chr(34) & Me.playPath & Chr(34)
        If Me.xtra.Length > 0 Then inValue += " " & Chr(34) & Me.xtra & "&address" & Chr(34)
        ' The player location is appended unquoted after session_only.
        inValue = inValue + " session_only " & AppConstants.PlayerLocation & ""
        Return inValue
    End Function
End Class
