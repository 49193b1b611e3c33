''' <summary>
''' One recording from the schedule dialog. It waits for its start time, records the channel with
''' rtmpdump (RTMPdownloader) into the output folder under its title, stops after its duration or
''' when stopRecording is called, then converts the file (FFConverter) with the preset the dialog
''' left selected in ConversionPresets. The recordings list reads its fields; a clock thread and the
''' downloader's and converter's threads write them, so nothing here touches a control.
''' </summary>
Public Class recordUnit
    Public channel As stream
    Public title As String
    Public startTime As Date
    ''' <summary>Length of the recording in minutes.</summary>
    Public duration As Integer
    Public recording As Boolean = False
    ''' <summary>0 before the conversion, 1 while converting, 2 when it has ended.</summary>
    Public stateConversion As Integer = 0
    Public status As String = "Scheduled"
    Public progress As Integer = 0
    ''' <summary>Seconds left in the current step.</summary>
    Public remaining As Integer = 0

    Private WithEvents downloader As New RTMPdownloader
    Private WithEvents converter As New FFConverter
    Private clock As System.Threading.Timer
    Private recordStart As Date
    Private started As Boolean = False
    Private stopAsked As Boolean = False

    ''' <summary>
    ''' The file rtmpdump writes; RTMPdownloader takes another name when it already exists.
    ''' </summary>
    Public ReadOnly Property fileName() As String
        Get
            Return downloader.mOutFileName
        End Get
    End Property

    ''' <summary>
    ''' The downloader's log (rtmpdump's command and output) followed by the converter's.
    ''' </summary>
    Public ReadOnly Property log() As String
        Get
            Return downloader.log & vbCrLf & converter.log
        End Get
    End Property

    ''' <summary>
    ''' Starts the clock: once a second it starts the recording when its time has come, and stops
    ''' it when its duration has passed.
    ''' </summary>
    Public Sub start()
        Dim name As String = title
        For Each c As Char In IO.Path.GetInvalidFileNameChars()
            name = name.Replace(c, "_"c)
        Next
        downloader.mOutFileName = AppConstants.OutputFolder & name & ".flv"
        remaining = duration * 60
        clock = New System.Threading.Timer(AddressOf tick, Nothing, 0, 1000)
    End Sub

    ''' <summary>
    ''' A waiting recording is cancelled; a running one is stopped, then converted.
    ''' </summary>
    Public Sub stopRecording()
        stopAsked = True
        tick(Nothing)
    End Sub

    Private Sub tick(ByVal state As Object)
        SyncLock Me
            Try
                If Not started Then
                    If stopAsked Then
                        started = True
                        status = "Cancelled"
                        clock.Dispose()
                    ElseIf Now >= startTime Then
                        started = True
                        beginRecording()
                    End If
                ElseIf recording Then
                    Dim elapsed As Integer = CInt(Now.Subtract(recordStart).TotalSeconds)
                    remaining = Math.Max(0, duration * 60 - elapsed)
                    progress = Math.Min(100, CInt(elapsed * 100 / (duration * 60)))
                    ' cancel does nothing until rtmpdump has started, so it is asked again each second.
                    If remaining = 0 Or stopAsked Then downloader.cancel()
                End If
            Catch ex As Exception
                ' An exception on the clock thread would end the program; the row shows it instead.
                recording = False
                status = ex.Message
                clock.Dispose()
            End Try
        End SyncLock
    End Sub

    Private Sub beginRecording()
        IO.Directory.CreateDirectory(AppConstants.OutputFolder)
        ' -i takes the link with its options in librtmp's syntax, which getPlayingString writes.
        downloader.mInRTMPURL = "-i " & Chr(34) & channel.getPlayingString() & Chr(34)
        recordStart = Now
        recording = True
        status = "Recording"
        downloader.launchRtmpDownload()
    End Sub

    ''' <summary>
    ''' Raised by cancel and again when rtmpdump's output ends; only the first one counts.
    ''' </summary>
    Private Sub downloader_rtmpStopped() Handles downloader.rtmpStopped
        SyncLock Me
            If Not recording Then Exit Sub
            ' stateConversion is set first, so the unit never looks idle in between.
            stateConversion = 1
            recording = False
            clock.Dispose()
            status = "Converting"
            progress = 0
            remaining = 0
            converter.mInFileName = fileName
            converter.mOutFileName = IO.Path.ChangeExtension(fileName, ConversionPresets.GetOutputExtension())
            converter.launchConversion(CInt(Now.Subtract(recordStart).TotalSeconds))
        End SyncLock
    End Sub

    Private Sub converter_conversionRunning(ByVal percentage As Integer, ByVal currFrame As Integer, ByVal currSecond As Long, ByVal timeEstimate As Long, ByVal currTime As Long) Handles converter.conversionRunning
        progress = percentage
        remaining = CInt(timeEstimate)
    End Sub

    Private Sub converter_conversionStopped() Handles converter.conversionStopped
        status = "Stopped, conversion ended"
        progress = 100
        remaining = 0
        stateConversion = 2
    End Sub
End Class
