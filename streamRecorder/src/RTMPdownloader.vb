Imports VB = Microsoft.VisualBasic
Imports System
Public Class RTMPdownloader
    Public mWidth As Long
    Public mHeight As Long
    Public mStartSeconds As Long
    Public mEndSeconds As Long
    Public mInRTMPURL As String
    Public mOutFileName As String
    Public mFinalName As String
    Public mStatusDownloader As String
    Public mStatus As String
    Public intTIME As Integer

    Private threadDownload As System.Threading.Thread
    Private rtmpdumpProcess As New System.Diagnostics.Process
    Private isWorking As Boolean = False
    Private mLastSecond As Integer
    Public log As String = "Start log "

    Public Delegate Sub RtmpStartedDelegate()
    Public Delegate Sub RtmpRunningDelegate(ByVal durationSeconds As Double, ByVal currentSeconds As Double, ByVal percentDone As Integer, ByVal speed As Double, ByVal totalSeconds As Integer, ByVal RemainingSeconds As Integer)
    Public Delegate Sub RtmpStoppedDelegate()

    Public Event rtmpStarted As RtmpStartedDelegate
    Public Event rtmpRunning As RtmpRunningDelegate
    Public Event rtmpStopped As RtmpStoppedDelegate

    Private Declare Auto Function GetShortPathName Lib "kernel32.dll" (ByVal lpszLongPath As String, _
        ByVal lpszShortPath As System.Text.StringBuilder, ByVal intBuffer As Integer) As Integer

    Private Declare Auto Function GetLongPathName Lib "kernel32.dll" (ByVal lpszShortPath As String, _
            ByVal lpszLongPath As System.Text.StringBuilder, ByVal lngBuffer As Integer) As Integer

    ''' <summary>
    ''' Asks the Windows API for the 8.3 short form of an existing path; when the call fails the
    ''' builder stays empty, so an empty string comes back and the caller falls back to the long
    ''' name.
    ''' </summary>
    Private Function GetShortPath(ByVal path As String, ByVal bufferSize As Long) As String
        Dim sb As New System.Text.StringBuilder(CInt(bufferSize))
        GetShortPathName(path, sb, bufferSize)
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Gives the next download a new Process with fresh StartInfo, since the object used by the
    ''' previous run has already started and exited.
    ''' </summary>
    Public Sub reinitProcess()
        rtmpdumpProcess = New Process()
    End Sub

    ''' <summary>
    ''' Sets mStatus to the character code of "*" before killing, so download's exit handling keeps
    ''' that marker instead of the exit code; any exception, such as HasExited on a process never
    ''' started, is swallowed.
    ''' </summary>
    Public Sub cancel()
        Try
            If Not rtmpdumpProcess.HasExited Then
                mStatus = Asc("*")
                rtmpdumpProcess.Kill()
                RaiseEvent rtmpStopped()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Converts "hh:mm:ss" to seconds through implicit string-to-number conversion, e.g. "01:02:03"
    ''' gives 3600 + 120 + 3 = 3723; fewer than three parts throws.
    ''' </summary>
    Private Function CalculerSSDepuisSSMMHH(ByVal hms As String) As Integer
        Dim parts As String() = hms.Split(New Char() {CChar(":")})
        Dim hours As String = parts(0)
        Dim minutes As String = parts(1)
        Dim secs As String = parts(2)
        Dim total As Integer
        total = (hours * 60 * 60)
        total += minutes * 60
        total += secs
        Return total
    End Function

    ''' <summary>
    ''' Resets the log, then runs download on its own thread so the caller returns at once and
    ''' learns of progress only through the three events.
    ''' </summary>
    Public Sub launchRtmpDownload()
        log = "launchRTMPDownload at " & Date.Now.ToString() & vbCrLf
        threadDownload = New System.Threading.Thread(AddressOf download)
        threadDownload.Name = "thread_launchRtmpDownload"
        threadDownload.Start()

        On Error Resume Next
    End Sub

    Private Sub download()
        Try
            Dim commande As String
            Dim commandePath As String
            Dim mOutFile As String
            Dim ts As String


            commandePath = "rtmpdump.exe"

            ' The output file must exist before GetShortPathName can return a short path; an
            ' existing name is replaced by the next available one, and mOutFileName is updated so
            ' callers see the name actually written.
            If Not (System.IO.File.Exists(mOutFileName)) Then
                System.IO.File.Create(mOutFileName).Close()
            Else
                mOutFileName = ShellHelper.NextAvailableFileName(mOutFileName, String.Empty)
                System.IO.File.Create(mOutFileName).Close()
            End If


            mOutFile = GetShortPath(mOutFileName, PathBufferSize.Standard)
            If mOutFile = String.Empty Then
                mOutFile = mOutFileName
            End If

            ' The RTMP URL leads the argument string, followed by the quoted output path and the
            ' live flag.
            commande = mInRTMPURL & " -o " & """" & mOutFile & """" & " --live"
            log = log & commande & vbCrLf
            ' Redirecting the standard streams requires UseShellExecute to be False.
            rtmpdumpProcess.StartInfo.UseShellExecute = False
            rtmpdumpProcess.StartInfo.RedirectStandardOutput = True
            rtmpdumpProcess.StartInfo.RedirectStandardError = True
            rtmpdumpProcess.StartInfo.CreateNoWindow = True
            rtmpdumpProcess.StartInfo.FileName = commandePath
            rtmpdumpProcess.StartInfo.Arguments = commande
            rtmpdumpProcess.StartInfo.WorkingDirectory = Application.StartupPath
            rtmpdumpProcess.Start()
            mStatus = -1
            mStatusDownloader = String.Empty
            mLastSecond = 0
            Dim mStartTime As Date = Now
            RaiseEvent rtmpStarted()
            If Not rtmpdumpProcess Is Nothing Then
                Do Until rtmpdumpProcess.HasExited
                    ' Each ReadLine blocks until rtmpdump writes a line to stderr, so the loop
                    ' paces itself to the tool's output.
                    ts = rtmpdumpProcess.StandardError.ReadLine()
                    log = log & ts & vbCrLf
                    Dim mDuration As Integer
                    ' Prefixing "duration: " to every line lets the same start marker pick up both
                    ' a duration line and the leading number of a progress line.
                    ts = "duration: " & ts
                    If ShellHelper.ExtractBetween(ts, "duration: ", " secs", 1, False) <> String.Empty Then
                        mDuration = Val(Trim(ShellHelper.ExtractBetween(ts, "duration: ", " secs", 1, False)))
                    End If

                    Dim seconds As Integer
                    Dim buffer As String
                    ' Lines containing "KB " are treated as progress lines; intTIME is taken from
                    ' the parenthesised text before ") kB".
                    If ts.IndexOf("KB ") > 0 Then
                        seconds = Val(Trim(ShellHelper.ExtractBetween(ts, "duration: ", " KB", 1, False)))
                        buffer = Trim(ShellHelper.ExtractBetween(ts, "(", ") kB", 1, False))
                        intTIME = Val(Trim(buffer))

                        Dim elapsedTime As System.TimeSpan = Now.Subtract(mStartTime)
                        Dim elapsedSeconds As Long = elapsedTime.TotalSeconds


                        Dim fRemainingSeconds As Double = elapsedSeconds
                        Dim mRemainingSeconds As Long
                        ' Remaining time scales elapsed time by the unread part: 30 s elapsed,
                        ' intTIME 10 and duration 40 give 30 / 10 × (40 − 10) = 90 s; negative
                        ' results are clamped to 0.
                        If intTIME > 0 Then
                            fRemainingSeconds = fRemainingSeconds / (intTIME)
                            fRemainingSeconds = fRemainingSeconds * (mDuration - (intTIME))
                            mRemainingSeconds = fRemainingSeconds
                            If mRemainingSeconds < 0 Then mRemainingSeconds = 0
                        Else
                            mRemainingSeconds = 0
                        End If

                        ' rtmpRunning is raised only when intTIME changes, so repeated lines
                        ' produce no duplicate events.
                        If intTIME <> mLastSecond Then
                            mLastSecond = intTIME
                            Dim mPercentDone As Integer = 100
                            ' With intTIME 10 and duration 40 this gives 25; with no known
                            ' duration it stays at 100.
                            If mDuration > 0 Then mPercentDone = (intTIME / mDuration) * 100

                            Dim speed As Double

                            If elapsedSeconds > 0 Then speed = seconds / elapsedSeconds
                            RaiseEvent rtmpRunning(mDuration, seconds, mPercentDone, speed, intTIME, CInt(mRemainingSeconds))
                        End If
                    End If
                    mStatusDownloader = ts
                Loop
                ' After exit, stderr is drained until ReadLine returns Nothing at end of stream,
                ' so every last line reaches the log and ts ends as Nothing.
                ts = String.Empty
                Do Until ts Is Nothing
                    ts = rtmpdumpProcess.StandardError.ReadLine()
                    log = log & ts & vbCrLf
                Loop

                ' The exit code, unless cancel has already marked the run.
                If mStatus <> Asc("*") Then mStatus = rtmpdumpProcess.ExitCode

                mStatusDownloader = ts
            Else
                mStatus = Asc("O")
                mStatusDownloader = "Erreur dans le téléchargement"
            End If
            log = log & " End log " & Date.Now.ToString()
            RaiseEvent rtmpStopped()
        Catch ex As Exception
            mStatus = Asc("O")
            log = log & " End log " & Date.Now.ToString() & vbCrLf
            log = log & " Error log " & ex.Message.ToString
            RaiseEvent rtmpStopped()
        Finally
            isWorking = False

        End Try
    End Sub


End Class
