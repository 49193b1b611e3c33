''' <summary>
''' A recording and its encoder settings through the schedule dialog and recordUnit, from a local RTMP server
''' (nginx's rtmp module fed a test picture by ffmpeg), and the rules they rely on.
''' </summary>
Public Module RecordTests

    ''' <summary>
    ''' Runs two real recordings against a local server. The first starts now and is stopped early
    ''' from the download list. The second waits for its scheduled minute and ends when the main
    ''' window closes. Each process that StartRtmpServer manages to start is added to servers, so
    ''' the Finally block can reach it even when a Check throws partway.
    ''' </summary>
    Public Sub TestRecordNowStopThenLater()
        Dim folder As String = TempFolder()
        Dim servers As New List(Of Process)
        Try
            Dim url As String = StartRtmpServer(folder, servers)
            AddSelectedStream(url)
            ' Points the output at this test's own temp folder before either recording is
            ' scheduled.
            AppConstants.OutputFolder = folder
            Dim list As New DownloadListControl

            ' Now, one minute, stopped early: the file is kept and converted (the conversion ends in its Catch).
            Dim unit As recordUnit = Schedule(Sub(d) d.radioNow.Checked = True)
            ' More than 3000 bytes means data has actually flowed from ffmpeg through nginx into
            ' the file. The flag or an empty file alone is not enough. The failure message carries
            ' the unit's status and log.
            Check(WaitFor(Function() unit.recording AndAlso IO.File.Exists(unit.fileName) AndAlso New IO.FileInfo(unit.fileName).Length > 3000, 20000), "records: " & unit.status & unit.log)
            list.getBands()
            ' getBands refreshes the rows. The row is looked up by the unit's index in Recorders,
            ' so this check relies on rows following Recorders order.
            Check(CStr(list.viewDownload.Nodes(AppConstants.Recorders.IndexOf(unit))(list.Status)) = "Recording", "row shows recording")
            list.StopRecordings()
            Check(WaitFor(Function() unit.stateConversion = 2, 20000), "conversion ends: " & unit.status)
            Check(Not unit.recording AndAlso unit.status = "Stopped, conversion ended", unit.status)
            ' "FLV" is the signature at the start of an FLV file, so the recorded file is still
            ' there after its conversion ended.
            Check(IO.File.ReadAllText(unit.fileName).StartsWith("FLV"), "the FLV file is kept")

            ' Later, at a minute from 5 to 65 s ahead: it waits, then starts by itself.
            Dim at As DateTime = Now.AddSeconds(65)
            Dim later As recordUnit = Schedule(Sub(d)
                                                   d.radioLater.Checked = True
                                                   d.DateEdit1.DateTime = at
                                                   d.spinHour.Value = at.Hour
                                                   d.spinMinute.Value = at.Minute
                                               End Sub)
            Check(Not later.recording AndAlso later.status = "Scheduled", "waits: " & later.status)
            ' The 80 s timeout covers the wait of up to 65 s plus margin. Now >= startTime shows
            ' the recording did not start early.
            Check(WaitFor(Function() later.recording, 80000) AndAlso Now >= later.startTime, "starts at its time")
            ' Closing the window (not to the tray) stops it and waits until its conversion has ended.
            Dialogs.Reply(DialogResult.No)
            MainWindow().Close()
            ' There is no WaitFor here, so the state must already hold when Close returns.
            Check(Not later.recording AndAlso later.stateConversion = 2, "closing waits for the recording")
        Finally
            For Each p As Process In servers
                p.Kill()
            Next
        End Try
    End Sub

    ''' <summary>A stream "Rec" with this link, added to the list and selected in main, as the dialog needs.</summary>
    Private Sub AddSelectedStream(ByVal link As String)
        Dim window As main = MainWindow()
        AppConstants.DefaultState.add("Rec", "", link, "", "", "", "", "", "", "", "", False)
        ' The new stream is taken as the last item of the list. Its title, link and uid are then
        ' reused, so the tree node and the state entry share one uid.
        Dim channel As stream = CType(AppConstants.DefaultState.list(AppConstants.DefaultState.list.Count - 1), stream)
        window.addItemProc(channel.title, "", channel.link, "", "", "", "", "", "", "", channel.uid, False)
        ' Focusing the last node assumes addItemProc appends at the end.
        window.GetStreamTree().FocusedNode = window.GetStreamTree().Nodes(window.GetStreamTree().Nodes.Count - 1)
    End Sub

    ''' <summary>Opens the schedule dialog as main does, sets it with setUp and presses its record button.</summary>
    Private Function Schedule(ByVal setUp As Action(Of recordSchedule)) As recordUnit
        ' The new recording is expected to be appended, at index count.
        Dim count As Integer = AppConstants.Recorders.Count
        ' The handler is queued before ShowDialog, which blocks. The Dialogs timer runs it once
        ' the form is modal and visible. The Finally block closes the form even if setUp or the
        ' click throws, so ShowDialog still returns.
        Dialogs.OnNext(Sub(f)
                           Dim d As recordSchedule = CType(f, recordSchedule)
                           Try
                               setUp(d)
                               ' Both durations are set after setUp, so either mode records for
                               ' one minute.
                               d.nowMinute.Value = 1
                               d.laterDuration.Value = 1
                               d.SimpleButton1.PerformClick()
                           Finally
                               d.Close()
                           End Try
                       End Sub)
        CType(New recordSchedule, Form).ShowDialog()
        Check(AppConstants.Recorders.Count = count + 1, "the dialog adds a recording")
        Return CType(AppConstants.Recorders(count), recordUnit)
    End Function

    ''' <summary>
    ''' nginx with its rtmp module on a free port of 127.0.0.1 and ffmpeg feeding it a live stream,
    ''' whose URL comes back; both processes go into started.
    ''' </summary>
    Private Function StartRtmpServer(ByVal folder As String, ByVal started As List(Of Process)) As String
        ' Port 0 makes the system pick a free port. The listener is stopped so nginx can bind that
        ' port.
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim version As Process = Process.Start(New ProcessStartInfo("nginx", "-V") With {.UseShellExecute = False, .RedirectStandardError = True})
        ' nginx -V prints its configure arguments on standard error. Substring(15) drops the
        ' "--modules-path=" prefix. First throws if no such argument exists.
        Dim modules As String = version.StandardError.ReadToEnd().Split(" "c).First(Function(o) o.StartsWith("--modules-path=")).Substring(15)
        ' daemon off and master_process off keep nginx as one foreground process, the one later
        ' killed. The relative pid path resolves under the -p prefix.
        IO.File.WriteAllText(folder & "nginx.conf", "load_module " & modules & "/ngx_rtmp_module.so; daemon off; master_process off; pid nginx.pid;" &
            " events { worker_connections 64; } rtmp { server { listen 127.0.0.1:" & port & "; application live { live on; } } }")
        ' -p makes nginx.conf, error.log and nginx.pid resolve inside the test folder.
        started.Add(Process.Start(New ProcessStartInfo("nginx", "-p " & folder & " -e error.log -c nginx.conf") With {.UseShellExecute = False}))
        ' ffmpeg starts publishing only once nginx accepts connections.
        Check(WaitFor(Function() Listening(port), 10000), "nginx listens")
        Dim url As String = "rtmp://127.0.0.1:" & port & "/live/test"
        ' -re paces the generated testsrc picture at real time, so the server gets a live 10 fps
        ' stream. -nostdin keeps ffmpeg off the console input.
        started.Add(Process.Start(New ProcessStartInfo("ffmpeg", "-nostdin -loglevel error -re -f lavfi -i testsrc=size=160x120:rate=10 -f flv " & url) With {.UseShellExecute = False}))
        Return url
    End Function

    ''' <summary>
    ''' Any exception, refused or otherwise, counts as not listening. The client is disposed at
    ''' once.
    ''' </summary>
    Private Function Listening(ByVal port As Integer) As Boolean
        Try
            Using client As New Net.Sockets.TcpClient("127.0.0.1", port)
                Return True
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Sub TestEncoderPanelListsAndStoresValues()
        AddSelectedStream("rtmp://127.0.0.1:1/live/none")
        Dim panel As EncoderSettingsControl = Nothing
        Dim widths As New List(Of Integer)
        Dim preset As String = Nothing
        Dialogs.OnNext(Sub(f)
                           Dim d As recordSchedule = CType(f, recordSchedule)
                           Try
                               d.ComboFormat.SelectedIndex = 1
                               d.Button3.PerformClick()
                               widths.Add(d.Width)
                               ' Assumes the panel is the first control of Panel3.
                               panel = CType(d.Panel3.Controls(0), EncoderSettingsControl)
                               panel.SizeCombo.SelectedIndex = 1
                               ' The stored bitrate matches no item of the (hidden) list: OK still saves it all.
                               preset = ConversionPresets.SelectedPreset
                               panel.OkButton.PerformClick()
                               widths.Add(d.Width)
                           Finally
                               d.Close()
                           End Try
                       End Sub)
        CType(New recordSchedule, Form).ShowDialog()
        Check(widths.SequenceEqual({760, 477}), "the panel opens and OK closes it")
        Check(panel.FpsCombo.Items.Count > 0 AndAlso panel.ABitrateCombo.Items.Count > 0, "its lists are filled")
        Check(AppPaths.ReadSetting(preset & "/default", "vsize", Nothing) = CStr(panel.SizeCombo.Items(1)), "OK stores under the preset's section")
        Check(AppPaths.ReadSetting("VideoCodec", "use", Nothing) = "false", "with no bitrate item picked, OK saves to the end")
    End Sub

    Public Sub TestRtmpDownloaderTakesNextNameWhenFileExists()
        Dim folder As String = TempFolder()
        ' The existing rec.flv holds "old", so the downloader must pick rec_1.flv and leave this
        ' file untouched.
        IO.File.WriteAllText(folder & "rec.flv", "old")
        Dim downloader As New RTMPdownloader
        Dim stopped As Boolean = False
        ' stopped is set from the handler, and WaitFor pumps messages so the handler can run.
        AddHandler downloader.rtmpStopped, Sub() stopped = True
        downloader.mInRTMPURL = "-r rtmp://127.0.0.1:1/live/none"
        downloader.mOutFileName = folder & "rec.flv"
        downloader.launchRtmpDownload()
        Check(WaitFor(Function() stopped, 20000), "rtmpdump ends")
        Check(downloader.mOutFileName = folder & "rec_1.flv" AndAlso IO.File.Exists(downloader.mOutFileName), downloader.mOutFileName)
        Check(IO.File.ReadAllText(folder & "rec.flv") = "old", "the existing file is left alone")
    End Sub

    Public Sub TestFFConverterTimeAndProgress()
        Dim converter As New FFConverter
        ' 1·3600 + 2·60 + 3 = 3723.
        Check(converter.convertHMSToSeconds("01:02:03") = 3723, "h:m:s")
        converter.totalSecondsFilm = 600
        Check(converter.estimateRemaining(30, 60) = 270, "30 s for 60 of 600 leaves 270 s")
        Check(converter.estimateRemaining(30, 0) = 0 AndAlso converter.estimateRemaining(700, 650) = 0, "no estimate at 0, none below 0")
        ' 150 / 600 = 25%.
        Check(converter.percentDone(150) = 25, "150 of 600 is 25%")
        converter.totalSecondsFilm = 0
        Check(converter.percentDone(150) = 100, "no total gives 100%")
    End Sub

    Public Sub TestConversionPresetsReadOverrides()
        ' Initialize is called only when no settings file is set yet, so settings from earlier
        ' tests stay.
        If AppPaths.settingsFile Is Nothing Then AppPaths.Initialize()
        ' A preset name and its override keys as ConversionPresets names them (the table's ids).
        Dim preset As String = ResourceStrings.ne(1064327309)
        Dim section As String = preset & ResourceStrings.ne(1064326920)
        ' "1500k" is read as Val gives it: 1500, stopping at the "k".
        AppPaths.WriteSetting(section, ResourceStrings.ne(1064327135), "1500k")
        AppPaths.WriteSetting(section, ResourceStrings.ne(1064326243), "")
        ConversionPresets.ApplyPreset(preset)
        Check(ConversionPresets.VideoBitrate = 1500, "a stored value replaces the preset's, read as Val")
        Check(ConversionPresets.AudioBitrate = 448, "an empty one keeps the preset's (Standard: 448)")
        ConversionPresets.VideoBitrate = 10
        ConversionPresets.LoadSettingsFor(preset)
        Check(ConversionPresets.VideoBitrate = 1500, "LoadSettingsFor reads the same")
    End Sub
End Module
