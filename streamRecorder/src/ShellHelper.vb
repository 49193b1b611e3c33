''' <summary>
''' Text and file-name helpers for the rtmpdump and ffmpeg runs and the channel import.
''' </summary>
Public Module ShellHelper

    ''' <summary>
    ''' The text between the first startMark found from position start (1-based, as in InStr)
    ''' and the first endMark after it, markers left out. flag True compares without case.
    ''' Returns "" when either marker is missing.
    ''' </summary>
    Public Function ExtractBetween(ByVal text As String, ByVal startMark As String, ByVal endMark As String, ByVal start As Integer, ByVal flag As Boolean) As String
        If text Is Nothing OrElse startMark Is Nothing OrElse endMark Is Nothing Then Return String.Empty
        Dim compare As CompareMethod = If(flag, CompareMethod.Text, CompareMethod.Binary)
        Dim first As Integer = InStr(start, text, startMark, compare)
        If first = 0 Then Return String.Empty
        first += startMark.Length
        Dim last As Integer = InStr(first, text, endMark, compare)
        If last = 0 Then Return String.Empty
        Return Mid(text, first, last - first)
    End Function

    ''' <summary>
    ''' A name for a file that does not exist yet: path with suffix added to its name, and then
    ''' "_1", "_2"... until no file has that name.
    ''' </summary>
    Public Function NextAvailableFileName(ByVal path As String, ByVal suffix As String) As String
        Dim folder As String = IO.Path.GetDirectoryName(path)
        Dim name As String = IO.Path.GetFileNameWithoutExtension(path) & suffix
        Dim extension As String = IO.Path.GetExtension(path)
        Dim candidate As String = IO.Path.Combine(folder, name & extension)
        Dim n As Integer = 1
        While IO.File.Exists(candidate)
            candidate = IO.Path.Combine(folder, name & "_" & n & extension)
            n += 1
        End While
        Return candidate
    End Function
End Module

''' <summary>
''' The buffer length FFConverter and RTMPdownloader give GetShortPathName.
''' </summary>
Public Enum PathBufferSize As Integer
    Standard = 256
End Enum
