' Runs an external converter process on a background thread and reports its progress through
' events. launchConversion records the total media length and starts RunnerFFmpeg on a new thread.
' RunnerFFmpeg checks the input, reserves the output file, builds the argument line from the paths
' and the preset settings, and reads the process's error stream line by line. It raises
' conversionStarted, then conversionRunning each time the parsed position moves to a new second,
' then conversionStopped when the run ends or fails. cancel kills the running process, and
' reinitProcess replaces the Process object before another run.
Imports System.IO
Imports System.Threading
Imports System.Text
Imports DevExpress.XtraEditors

Partial Public Class FFConverter
    Public mWidth As Long
    Public mHeight As Long
    Public mStartSeconds As Long
    Public mEndSeconds As Long
    Public mInFileName As String
    Public mOutFileName As String
    Public mFinalName As String
    ''' <summary>
    ''' Holds the latest error-stream line read. After the final drain loop it ends as Nothing,
    ''' because that loop stops only on a Nothing read.
    ''' </summary>
    Public mStatusConverter As String
    Public inDuration As String
    ''' <summary>
    ''' Total media length in seconds, set by launchConversion. percentDone and estimateRemaining
    ''' both divide by it.
    ''' </summary>
    Public totalSecondsFilm As Integer
    ''' <summary>
    ''' Last parsed position in seconds. It is updated on every matching progress line, even when no
    ''' event is raised.
    ''' </summary>
    Public timegetted As Long
    Private conversionThread As Thread

    ''' <summary>
    ''' Shared by the worker thread and cancel, which a caller may run from another thread.
    ''' </summary>
    Private ffmpegProcess As New Process
    Public isConverting As Boolean = False
    ''' <summary>
    ''' Position of the last reported progress. It is reset to 0 at each start, so the first nonzero
    ''' second raises an event.
    ''' </summary>
    Private lastSecond As Integer
    ''' <summary>
    ''' Collects the command line, every error-stream line and the end timestamp. launchConversion
    ''' replaces it at the start of each run.
    ''' </summary>
    Public log As String = "log:" + vbCrLf + vbCrLf

    Public Delegate Sub ConversionStartedHandler()
    ''' <summary>
    ''' Arguments are rounded percent, frame count, position in seconds, estimated seconds remaining
    ''' and the numeric field parsed from the progress line.
    ''' </summary>
    Public Delegate Sub ConversionProgressHandler(ByVal percentage As Integer, ByVal currFrame As Integer, ByVal currSecond As Long, ByVal timeEstimate As Long, ByVal currTime As Long)
    Public Delegate Sub ConversionStoppedHandler()

    Public Event conversionStarted As ConversionStartedHandler
    Public Event conversionRunning As ConversionProgressHandler
    Public Event conversionStopped As ConversionStoppedHandler

    Private Declare Auto Function GetShortPathName Lib "kernel32.dll" (ByVal longPath As String, ByVal shortPath As StringBuilder, ByVal bufferLength As Integer) As Integer

    Private Declare Auto Function GetLongPathName Lib "kernel32.dll" (ByVal shortPath As String, ByVal longPath As StringBuilder, ByVal bufferLength As Integer) As Integer

    ''' <summary>
    ''' Allocates a buffer of the requested capacity and returns whatever the API wrote into it. The
    ''' API's return value is ignored, so a failed call yields an empty string, and callers then
    ''' fall back to the long path.
    ''' </summary>
    Private Function GetShortPathName(ByVal path As String, ByVal size As PathBufferSize) As String
        Dim buffer As New StringBuilder(size)
        GetShortPathName(path, buffer, size)
        Return buffer.ToString()
    End Function

    Public Sub reinitProcess()
        ffmpegProcess = New Process
    End Sub

    Public Sub cancel()
        Try
            ' HasExited throws when no process was ever started. The empty Catch swallows that, so
            ' calling cancel before a run does nothing.
            If ffmpegProcess.HasExited = False Then ffmpegProcess.Kill()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Splits on colons and lets the arithmetic convert each text part to a number. For example,
    ''' "01:02:03" gives 3600 + 120 + 3 = 3723. Fewer than three parts throws an index error. A
    ''' fractional seconds part is rounded when the sum is stored back into the Integer total.
    ''' </summary>
    Friend Function convertHMSToSeconds(ByVal hms As String) As Integer
        Dim total As Integer
        Dim parts() As String = hms.Split(":"c)
        Dim hours As String = parts(0)
        Dim minutes As String = parts(1)
        Dim seconds As String = parts(2)

        total = hours * 60 * 60
        total = total + minutes * 60
        total = total + seconds

        Return total
    End Function

    ''' <summary>
    ''' Projects time linearly: elapsed seconds per media second so far, times the media seconds
    ''' still to go. For example, 30 s elapsed at position 60 of 600 gives 30 / 60 × 540 = 270. A
    ''' position of 0 returns 0 instead of dividing by zero, and a position past the total clamps to
    ''' 0.
    ''' </summary>
    Friend Function estimateRemaining(ByVal elapsedSeconds As Long, ByVal currentSecond As Integer) As Long
        Dim estimate As Double
        Dim remainingSeconds As Long
        estimate = elapsedSeconds
        If currentSecond > 0 Then
            estimate = estimate / (currentSecond)
            estimate = estimate * (totalSecondsFilm - (currentSecond))
            remainingSeconds = estimate
            If remainingSeconds < 0 Then remainingSeconds = 0
        Else
            remainingSeconds = 0
        End If
        Return remainingSeconds
    End Function

    ''' <summary>
    ''' Rounds position / total × 100 to the nearest integer, so 90 of 600 gives 15. With no known
    ''' total it reports 100. A position beyond the total yields more than 100.
    ''' </summary>
    Friend Function percentDone(ByVal currentSecond As Integer) As Integer
        Dim percentage As Integer
        percentage = 100
        If totalSecondsFilm > 0 Then percentage = CInt(currentSecond / totalSecondsFilm * 100)
        Return percentage
    End Function

    ''' <summary>
    ''' Sets the total before the thread starts, because the progress helpers read it. The method
    ''' returns at once; the end of the run is signalled only by conversionStopped.
    ''' </summary>
    Public Sub launchConversion(ByVal durationMovie As Integer)
        totalSecondsFilm = durationMovie
        log = "log:" + vbCrLf + System.DateTime.Now.ToString + vbCrLf

        conversionThread = New Thread(AddressOf RunnerFFmpeg)
        conversionThread.Name = "RunnerFFmpeg"
        conversionThread.Start()

        On Error Resume Next
    End Sub

    ''' <summary>
    ''' The outer Try/Finally clears isConverting however the run ends. The inner Catch logs the
    ''' message and still raises conversionStopped, so listeners hear about the end once in either
    ''' path.
    ''' </summary>
    Private Sub RunnerFFmpeg()
        Try
            Dim commandLine As String
            Dim ffmpegPath As String
            Dim inShortPath As String
            Dim outShortPath As String
            Dim outputLine As String
            Dim startTime As Date
            Dim elapsed As TimeSpan
            Dim frameNumber As Integer
            Dim rateValue As Integer
            Dim currentSecond As Integer
            Dim currentTime As Long
            Dim elapsedSeconds As Long
            Dim remainingSeconds As Long
            Dim frameText As String
            Dim rateText As String
            Dim timeText As String
            Dim countText As String
            Dim percentage As Integer
            Try
                ffmpegPath = ResourceStrings.GetString(1064336040)
                ' The short form replaces the long name only when the API produced one.
                inShortPath = GetShortPathName(mInFileName, PathBufferSize.Standard)
                If inShortPath = String.Empty Then
                    inShortPath = mInFileName
                End If
                ' The existence check is skipped when the input's first four characters,
                ' lowercased, match either of two resource values. Every other input must be an
                ' existing file.
                If mInFileName.Substring(0, 4).ToLower <> ResourceStrings.GetString(1064336061) And mInFileName.Substring(0, 4).ToLower <> ResourceStrings.GetString(1064336000) Then
                    If Not File.Exists(mInFileName) Then
                        Throw New Exception(ResourceStrings.GetString(1064336023) & mInFileName)
                    End If
                End If
                ' The output is created empty beforehand. If the name is already taken, a free
                ' name from NextAvailableFileName is used and stored back in mOutFileName, so
                ' callers can read the name actually written.
                If Not File.Exists(mOutFileName) Then
                    File.Create(mOutFileName).Close()
                Else
                    mOutFileName = ShellHelper.NextAvailableFileName(mOutFileName, String.Empty)
                    File.Create(mOutFileName).Close()
                End If

                outShortPath = GetShortPathName(mOutFileName, PathBufferSize.Standard)
                If outShortPath = String.Empty Then
                    outShortPath = mOutFileName
                End If
                ' Chooses among four argument layouts. When the uppercased prefix matches neither
                ' resource value, preset state decides the layout. Otherwise the layout includes
                ' inDuration.
                If mInFileName.Substring(0, 4).ToUpper() <> ResourceStrings.GetString(1064336245) And mInFileName.Substring(0, 4).ToUpper() <> ResourceStrings.GetString(1064336248) Then
                    ' When IsConfigured is False, the selected preset picks either a fixed layout
                    ' or the text from BuildCommandLine. When it is True, FallbackFormat is
                    ' inserted instead.
                    If ConversionPresets.IsConfigured = False Then
                        If ConversionPresets.SelectedPreset = ResourceStrings.GetString(1064336207) Then
                            commandLine = ResourceStrings.GetString(1064336219) + mInFileName + ResourceStrings.GetString(1064336174) + mOutFileName + ResourceStrings.GetString(1064336137)
                        Else
                            commandLine = ResourceStrings.GetString(1064336219) + mInFileName + ResourceStrings.GetString(1064336137) + ConversionPresets.BuildCommandLine() + ResourceStrings.GetString(1064336137) + mOutFileName + ResourceStrings.GetString(1064336137)
                        End If

                    Else
                        commandLine = ResourceStrings.GetString(1064336219) + mInFileName + ResourceStrings.GetString(1064336145) + ConversionPresets.FallbackFormat + ResourceStrings.GetString(1064336358) + mOutFileName + ResourceStrings.GetString(1064336137)
                    End If
                Else
                    commandLine = ResourceStrings.GetString(1064336219) & mInFileName & ResourceStrings.GetString(1064336367) & inDuration.ToString() & ResourceStrings.GetString(1064336358) & mOutFileName + ResourceStrings.GetString(1064336137)
                End If
                log += commandLine & vbCrLf
                ' Both streams are redirected without the shell so they can be read; only the
                ' error stream is read below.
                ffmpegProcess.StartInfo.UseShellExecute = False
                ffmpegProcess.StartInfo.RedirectStandardOutput = True
                ffmpegProcess.StartInfo.RedirectStandardError = True
                ffmpegProcess.StartInfo.CreateNoWindow = True
                ffmpegProcess.StartInfo.FileName = ffmpegPath
                ffmpegProcess.StartInfo.Arguments = commandLine
                ffmpegProcess.StartInfo.WorkingDirectory = Application.StartupPath
                ffmpegProcess.Start()
                ' Set only after Start succeeds. If Start throws, control goes to the Catch, and
                ' the Finally leaves the flag False.
                isConverting = True
                mStatusConverter = String.Empty
                lastSecond = 0
                startTime = Now
                RaiseEvent conversionStarted()
                If Not (ffmpegProcess Is Nothing) Then
                    ' Each pass reads one error-stream line, and ReadLine blocks until a line
                    ' arrives or the stream ends. Progress lines are recognised by their prefix.
                    ' Each field is the text between two markers, trimmed and converted to a
                    ' number.
                    While Not ffmpegProcess.HasExited
                        outputLine = ffmpegProcess.StandardError.ReadLine()
                        log += outputLine & vbCrLf
                        If Left(outputLine, 6) = ResourceStrings.GetString(1064335481) Or Left(outputLine, 5) = ResourceStrings.GetString(1064335434) Then
                            frameText = ShellHelper.ExtractBetween(outputLine, ResourceStrings.GetString(1064335454), ResourceStrings.GetString(1064335397), 1, False)
                            frameText = Trim(frameText)
                            frameNumber = CInt(Val(frameText))
                            rateText = ShellHelper.ExtractBetween(outputLine, ResourceStrings.GetString(1064335481), ResourceStrings.GetString(1064335405), 1, False)
                            rateText = Trim(rateText)
                            rateValue = CInt(Val(rateText))
                            timeText = ShellHelper.ExtractBetween(outputLine, ResourceStrings.GetString(1064335411), ResourceStrings.GetString(1064335367), 1, False)
                            timeText = Trim(timeText)
                            countText = ShellHelper.ExtractBetween(outputLine, ResourceStrings.GetString(1064335434), ResourceStrings.GetString(1064335375), 1, False)
                            countText = Trim(countText)
                            ' A non-numeric field throws here and ends the reading through the
                            ' Catch.
                            currentTime = CLng(countText)
                            currentSecond = convertHMSToSeconds(timeText)
                            timegetted = currentSecond
                            elapsed = Now.Subtract(startTime)
                            elapsedSeconds = elapsed.TotalSeconds
                            remainingSeconds = estimateRemaining(elapsedSeconds, currentSecond)
                            ' Events fire only when the whole-second position changes, which
                            ' limits their rate. The estimate is still recomputed on every
                            ' progress line.
                            If currentSecond <> lastSecond Then
                                lastSecond = currentSecond
                                percentage = percentDone(currentSecond)
                                ' Raised on the worker thread, so handlers that touch UI controls
                                ' must marshal to the UI thread.
                                RaiseEvent conversionRunning(percentage, frameNumber, currentSecond, remainingSeconds, currentTime)
                            End If
                        End If
                        mStatusConverter = outputLine
                    End While
                    ' Starts as String.Empty so the drain loop is entered. It then reads the lines
                    ' left after exit until ReadLine returns Nothing at the end of the stream.
                    outputLine = String.Empty
                    While outputLine IsNot Nothing
                        outputLine = ffmpegProcess.StandardError.ReadLine()
                        log += outputLine & vbCrLf
                    End While
                    mStatusConverter = outputLine
                Else
                    mStatusConverter = ResourceStrings.GetString(1064335380)
                End If

                ' Appends the end timestamp before the exit code is checked.
                log += ResourceStrings.GetString(1064335384) & DateTime.Now.ToString()
                ' Deletes the input only after a run that ended well; a failed or cancelled run keeps it.
                If ffmpegProcess.ExitCode = 0 Then File.Delete(mInFileName)
                RaiseEvent conversionStopped()

            Catch ex As Exception
                log += ResourceStrings.GetString(1064335384) & DateTime.Now.ToString() & vbCrLf
                log += ResourceStrings.GetString(1064335611) & ex.Message.ToString()
                RaiseEvent conversionStopped()
            End Try

        Finally
            isConverting = False
        End Try
    End Sub

End Class
