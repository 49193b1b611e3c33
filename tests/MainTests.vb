Imports System.Reflection
Imports DevExpress.XtraTreeList.Nodes

''' <summary>
''' Start, the channel list, covers and playing (with playerLib) through the main window as the
''' program joins it, then the rules they rest on. Streams are added through editChannel as a user does; covers come from an
''' HttpListener on 127.0.0.1; playing uses the player stand-ins (stubs/player, stubs/programs).
''' </summary>
Public Module MainTests
    ''' <summary>
    ''' Requests received by the cover server; the server thread increments it with Interlocked
    ''' while the test thread reads it.
    ''' </summary>
    Private coverHits As Integer

    ' The window opens on a fresh settings folder; the channel file is missing, so
    ' frmNoConfigFile shows, then LoadStreamList's error box (its tags are hidden strings).
    Public Sub TestStartOpensWindowWithoutChannelFile()
        Dim earlier As main = Global.streamRecorder.My.MyProject.Forms.main
        If earlier.Visible Then
            ' With CloseToTray off, Close ends the window instead of asking about the tray, so the
            ' next MainWindow call opens a new one.
            AppConstants.CloseToTray = False
            earlier.Close()
            Pump(200)
        End If
        ' Deleting the channel file makes this start find no channel list.
        If AppConstants.StreamListFile IsNot Nothing Then IO.File.Delete(AppConstants.StreamListFile)
        ' After the reset, Seen lists only the windows shown by this start, so the order checks
        ' below see frmNoConfigFile first.
        Dialogs.Reset()
        Dim w As main = MainWindow()
        Check(w.Visible, "the window is shown")
        Check(Dialogs.Seen.Count >= 2 AndAlso Dialogs.Seen(0).StartsWith("frmNoConfigFile"), "frmNoConfigFile first: " & String.Join("|", Dialogs.Seen))
        Check(Dialogs.Seen.Skip(1).Any(Function(s) Not s.StartsWith("frmNoConfigFile")), "then the load error box")
        Check(w.GetStreamTree().Nodes.Count = 0 AndAlso AppConstants.DefaultState.list.Count = 0, "nothing loaded")
        ' The stream nav item with no stream selected yet does nothing (and doesn't throw).
        w.GetStreamNavItem().PerformClick()
        ' Start must create the cover folder even with no streams loaded.
        Check(IO.Directory.Exists(AppConstants.cover_directory), "cover folder made")
        Check(w.GetSplitContainer().Panel2.Controls.OfType(Of DownloadListControl)().Any(), "recordings panel")
        Check(w.GetLanguageFilter().Items.Contains("Germany") AndAlso w.GetLanguageFilter().Text = StringTable.GetString(1064332663), "filter combo: " & w.GetLanguageFilter().Text)
        ' The setting is read with the same string-table keys the program writes it with, and
        ' compared with its string-table value.
        Check(AppPaths.ReadSetting(StringTable.GetString(1064332667), StringTable.GetString(1064332616), "") = StringTable.GetString(1064332636), "first-run setting stored")
    End Sub

    ' Add, edit, favourite, favourites-only, language filter, delete (Del key and menu), save on
    ' exit, validated at the next start.
    Public Sub TestChannelListEditFilterDeleteSaveAndRestart()
        Dim w As main = MainWindow()
        Dim tree = w.GetStreamTree()
        ' The list may already hold streams from earlier tests; later counts are taken relative to
        ' this one.
        Dim before As Integer = AppConstants.DefaultState.list.Count
        w.GetLanguageFilter().SelectedItem = "Iceland"
        Check(tree.Nodes.Count = 0, "no Iceland stream yet")
        AddThroughDialog(w, "Alpha", "rtmp://127.0.0.1/live/a", "Iceland", "")
        AddThroughDialog(w, "Beta", "rtmp://127.0.0.1/live/b", "Iceland", "")
        AddThroughDialog(w, "Gamma", "rtmp://127.0.0.1/live/g", "Nepal", "")
        ' Right after the adds the tree lists all three rows, Nepal included, though Iceland is
        ' selected; the edit below applies the filter again.
        Check(Rows(w) = "Alpha/Iceland,Beta/Iceland,Gamma/Nepal", "added: " & Rows(w))

        tree.FocusedNode = NodeOf(w, "Alpha")
        Dialogs.OnNext(Sub(f)
                           CType(f, editChannel).TitleBox.Text = "Alpha 2"
                           CType(f, editChannel).OkButton.PerformClick()
                       End Sub)
        w.GetEditSourceMenuItem().PerformClick()
        Check(Rows(w) = "Alpha 2/Iceland,Beta/Iceland", "edited, tree refreshed for the filter: " & Rows(w))

        tree.FocusedNode = NodeOf(w, "Beta")
        ' The favourite menu works on the focused row; ImageIndex 0 is the favourite icon.
        w.GetFavoriteMenuItem().PerformClick()
        Check(NodeOf(w, "Beta").ImageIndex = 0 AndAlso StreamOf("Beta").favorite, "favourite icon")
        w.GetFavoritesOnlyCheck().Checked = True
        Check(Rows(w) = "Beta/Iceland", "favourites only: " & Rows(w))
        tree.FocusedNode = NodeOf(w, "Beta")
        ' In the favourites-only view an unfavourited stream leaves the tree, emptying it.
        w.GetUnfavoriteMenuItem().PerformClick()
        Check(tree.Nodes.Count = 0 AndAlso Not StreamOf("Beta").favorite, "unfavourited leaves the favourites view")
        w.GetFavoritesOnlyCheck().Checked = False

        w.GetLanguageFilter().SelectedItem = "Nepal"
        Check(Rows(w) = "Gamma/Nepal", "language filter: " & Rows(w))
        tree.FocusedNode = NodeOf(w, "Gamma")
        ' Del removes the focused stream from both the tree and the list; the second Del, on an
        ' empty tree, must change nothing.
        tree.PerformKeyDown(Keys.Delete)
        Check(tree.Nodes.Count = 0 AndAlso StreamOf("Gamma") Is Nothing, "Del removes")
        tree.PerformKeyDown(Keys.Delete)
        ' Alpha 2 and Beta remain of the three added, so the list is two above the starting count.
        Check(AppConstants.DefaultState.list.Count = before + 2, "Del with nothing selected does nothing")
        w.GetLanguageFilter().SelectedItem = "Iceland"
        tree.FocusedNode = NodeOf(w, "Beta")
        w.GetRemoveSourceMenuItem().PerformClick()
        Check(Rows(w) = "Alpha 2/Iceland" AndAlso AppConstants.DefaultState.list.Count = before + 1, "menu removes: " & Rows(w))

        ' With CloseToTray off the close ends the application's window and saves the list; Pump
        ' lets that finish before the file is read.
        AppConstants.CloseToTray = False
        w.Close()
        Pump(200)
        Dim doc As New Xml.XmlDocument()
        doc.Load(AppConstants.StreamListFile)
        Dim saved = doc.SelectNodes("/channels/channel/title").Cast(Of Xml.XmlNode)().Select(Function(n) n.InnerText).ToList()
        Check(saved.Count = before + 1 AndAlso saved.Contains("Alpha 2") AndAlso Not saved.Contains("Beta"), "saved on exit")
        Dialogs.Reset()
        Dim again As main = MainWindow()
        Check(again IsNot w AndAlso again.Visible, "next start")
        ' The saved file validates at the next start, so frmNoConfigFile does not show and the
        ' load error box is the only window.
        Check(Not Dialogs.Seen.Any(Function(s) s.StartsWith("frmNoConfigFile")) AndAlso Dialogs.Seen.Count = 1, "file validates, only the load error box: " & String.Join("|", Dialogs.Seen))
    End Sub

    ' A stream whose cover is served on 127.0.0.1 shows it and caches it; one without shows
    ' the placeholder and caches nothing.
    Public Sub TestCoverDownloadedAndCachedOrPlaceholder()
        ' The server answers every path with this red 100×50 PNG.
        Dim png As Byte() = RedPng(100, 50)
        Dim listener As New Net.HttpListener()
        Dim port As Integer = FreePort()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Dim server As New Threading.Thread(Sub()
                                               Try
                                                   ' Closing the listener in Finally makes GetContext
                                                   ' throw, which the empty Catch turns into the end of
                                                   ' the thread.
                                                   While listener.IsListening
                                                       Dim ctx As Net.HttpListenerContext = listener.GetContext()
                                                       Threading.Interlocked.Increment(coverHits)
                                                       ctx.Response.ContentType = "image/png"
                                                       ctx.Response.OutputStream.Write(png, 0, png.Length)
                                                       ctx.Response.Close()
                                                   End While
                                               Catch
                                               End Try
                                           End Sub) With {.IsBackground = True}
        server.Start()
        Try
            Dim w As main = MainWindow()
            AddThroughDialog(w, "Covered", "rtmp://127.0.0.1/live/c", "Italy", "http://127.0.0.1:" & port & "/cover.png")
            AddThroughDialog(w, "Plain", "rtmp://127.0.0.1/live/p", "Italy", "")
            Dim covered As stream = StreamOf("Covered"), plain As stream = StreamOf("Plain")
            w.GetStreamTree().FocusedNode = NodeOf(w, "Covered")
            ' Exactly one request after the add and the selection: the cover is fetched once and
            ' written as uid.jpg and uid large.jpg.
            Check(coverHits = 1, "cover requested once: " & coverHits)
            Check(IO.File.Exists(AppConstants.cover_directory & covered.uid & ".jpg") AndAlso IO.File.Exists(AppConstants.cover_directory & covered.uid & "large.jpg"), "cover cached")
            Dim shown As Bitmap = CType(w.GetPreviewPicture().BackgroundImage, Bitmap)
            ' The preview is the 240×172 cover with a 3-pixel frame on each side: 240 + 6 = 246
            ' and 172 + 6 = 178.
            Check(shown.Size = New Size(246, 178) AndAlso w.GetCoverPicture().BackgroundImage.Size = New Size(240, 172), "cover sizes")
            ' Pixel (123, 60) lies near the middle of the preview, away from the black bands that
            ' fitting a 2:1 picture into 240×172 leaves above and below.
            Check(shown.GetPixel(123, 60).R > 200 AndAlso shown.GetPixel(123, 60).G < 60, "the served picture is shown")
            ' Tree image 0 is the favourite icon and 1 the placeholder, so a higher index is a
            ' cached cover.
            Check(NodeOf(w, "Covered").ImageIndex > 1, "the tree icon is the cached cover")

            w.GetStreamTree().FocusedNode = NodeOf(w, "Plain")
            ' The placeholder is a different image of the same preview size.
            Check(w.GetPreviewPicture().BackgroundImage IsNot shown AndAlso w.GetPreviewPicture().BackgroundImage.Size = New Size(246, 178), "placeholder cover shown")
            Check(Not IO.File.Exists(AppConstants.cover_directory & plain.uid & ".jpg") AndAlso NodeOf(w, "Plain").ImageIndex = 1, "placeholder not cached")
            w.GetStreamTree().FocusedNode = NodeOf(w, "Covered")
            ' The count staying at 1 shows the second selection read the cover from the cache.
            Check(coverHits = 1 AndAlso CType(w.GetPreviewPicture().BackgroundImage, Bitmap).GetPixel(123, 60).R > 200, "second time from the cache")
        Finally
            listener.Close()
        End Try
    End Sub

    ' An mmsh:// link in the embedded player stand-in, rtmp:// links in the
    ' external player stand-in, a link shorter than four characters plays nothing.
    Public Sub TestPlayEmbeddedExternalAndShortLink()
        Dim log As String = TempFolder() & "player.log"
        ' The external player writes each command line it gets to this file, one line per start;
        ' the checks read it back.
        Environment.SetEnvironmentVariable("PLAYER_LOG", log)
        Dim w As main = MainWindow()
        AddThroughDialog(w, "Radio", "mmsh://127.0.0.1/radio", "Spain", "")
        AddThroughDialog(w, "Ext", "rtmp://127.0.0.1/live/ext", "Spain", "", Sub(d)
                                                                                d.PageUrlBox.Text = "http://127.0.0.1/page"
                                                                                d.PlayPathBox.Text = "ext"
                                                                            End Sub)
        AddThroughDialog(w, "Odd", "rtmp://127.0.0.1/live/odd", "Spain", "", Sub(d) d.SwfVfyBox.Text = "1")
        ' "mms" has three characters, below the four a link needs to be played.
        AddThroughDialog(w, "Short", "mms", "Spain", "")
        Dim tree = w.GetStreamTree()

        ' With no active player, selecting the stream plays it; while it plays, playing again
        ' asks first (answered No here).
        tree.FocusedNode = NodeOf(w, "Radio")
        ' With no active player, focusing the row plays it without any question.
        Check(Dialogs.Seen.Count = 0 AndAlso w.myPlayer IsNot Nothing AndAlso w.isPlaying, "plays in the embedded player")
        Dim first As Object = w.myPlayer
        ' Enter while playing raises one question; its No answer keeps the same player object
        ' playing.
        tree.PerformKeyDown(Keys.Enter)
        Check(Dialogs.Seen.Count = 1 AndAlso w.myPlayer Is first AndAlso w.isPlaying, "asks while one plays")
        Check(WaitFor(Function() w.GetMessageItem().Caption = "plays", 2000), "status plays: " & w.GetMessageItem().Caption)
        ' The elapsed counter reaches 00:01 within three seconds of play.
        Check(WaitFor(Function() w.GetElapsedLabel().Text = "00:01", 3000), "counter moves: " & w.GetElapsedLabel().Text)
        Check(w.GetRemainingLabel().Text = StringTable.GetString(1064333057), "live: no remaining time")
        ' ClickOn raises the status picture's Click, the play/stop control.
        ClickOn(w.GetStatusPicture())
        Check(Not w.isPlaying AndAlso WaitFor(Function() w.GetMessageItem().Caption = "stopped", 2000), "play/stop stops")

        tree.FocusedNode = NodeOf(w, "Ext")
        ' The log loses the quotes of the command line, so they are removed from the expected text
        ' too; "noskin" comes before the stream's external playing string.
        Dim expected As String = ("noskin" & StreamOf("Ext").getExtPlayingString()).Replace(Chr(34), "").Trim()
        Check(WaitFor(Function() IO.File.Exists(log) AndAlso IO.File.ReadAllText(log).Trim() = expected, 5000), "external player started with " & expected)
        tree.FocusedNode = NodeOf(w, "Odd")
        Dim odd As String = ("noskin" & StreamOf("Odd").getExtPlayingString()).Replace(Chr(34), "").Trim()
        ' The second start is the second log line; the Odd stream's swfVfy field must arrive
        ' quoted whole.
        Check(WaitFor(Function() IO.File.ReadAllLines(log).Length = 2 AndAlso IO.File.ReadAllLines(log)(1).Trim() = odd, 5000), "an optional field is quoted whole: " & odd)
        tree.FocusedNode = NodeOf(w, "Short")
        ' A second of pumping gives a wrong start time to show up in the log.
        Pump(1000)
        Check(IO.File.ReadAllLines(log).Length = 2, "a short link starts nothing")
        Check(Not w.isPlaying AndAlso w.GetMessageItem().Caption = "stopped", "the short link plays nothing")
    End Sub

    ' SaveStreamList (CloseApplication, when the close-to-tray box is answered No): version,
    ' config, every field in order.
    Public Sub TestSaveStreamListWritesEveryField()
        Dim w As main = MainWindow()
        ' A fresh list with two known streams, so the saved file can be compared field by field.
        AppConstants.DefaultState = New streamList()
        AppConstants.DefaultState.add("T", "swfurl", "rtmp://l", "page", "play", "lang", "xtra", "vfy", "desc", "img", "u1", True)
        AppConstants.DefaultState.add("T2", "", "mmsh://m", "", "", "", "", "", "", "", "u2", False)
        AppConstants.StreamListVersion = 7
        AppConstants.CloseToTray = True
        ' CloseToTray makes Close ask about the tray; answering No closes the application, which
        ' saves the list.
        Dialogs.Reply(DialogResult.No)
        w.Close()
        Pump(200)
        Dim doc As New Xml.XmlDocument()
        doc.Load(AppConstants.StreamListFile)
        Dim root As Xml.XmlElement = doc.DocumentElement
        ' The root channels element starts with return, holding the version 7, then config, then
        ' one channel per stream.
        Check(root.Name = "channels" AndAlso root.ChildNodes(0).Name = "return" AndAlso root.ChildNodes(0).InnerText = "7" AndAlso root.ChildNodes(1).Name = "config", "header")
        Dim fields As String = String.Join(",", root.ChildNodes(2).ChildNodes.Cast(Of Xml.XmlNode)().Select(Function(n) n.Name & "=" & n.InnerText))
        ' The file's order differs from add's: swfVfy, add's eighth argument ("vfy"), is the
        ' second field.
        Check(fields = "title=T,swfVfy=vfy,swfURL=swfurl,link=rtmp://l,pageURL=page,playPath=play,language=lang,xtra=xtra,description=desc,imgURL=img,uid=u1,favorite=True", fields)
        ' Four children: return, config and the two channels, the second with favorite False.
        Check(root.ChildNodes.Count = 4 AndAlso root.ChildNodes(3)("favorite").InnerText = "False", "second channel")
    End Sub

    ' updateSelection: exact language (with case), favourites only; the combo's show-all entry (a
    ' hidden string) is not "showAll" and matches no language (the combo can't hold "showAll").
    Public Sub TestUpdateSelectionFilters()
        Dim w As main = MainWindow()
        AppConstants.DefaultState = New streamList()
        AppConstants.DefaultState.add("A", "", "rtmp://a", "", "", "Germany", "", "", "", "", "a", True)
        AppConstants.DefaultState.add("B", "", "rtmp://b", "", "", "Germany", "", "", "", "", "b", False)
        ' C differs from A and B only by the case of its language, and D has another language.
        AppConstants.DefaultState.add("C", "", "rtmp://c", "", "", "germany", "", "", "", "", "c", True)
        AppConstants.DefaultState.add("D", "", "rtmp://d", "", "", "France", "", "", "", "", "d", True)
        ' Sets the favourites box and the filter text, runs updateSelection and returns the tree's
        ' titles in order.
        Dim shown = Function(filter As String, favOnly As Boolean) As String
                        w.GetFavoritesOnlyCheck().Checked = favOnly
                        w.GetLanguageFilter().Text = filter
                        w.updateSelection()
                        Return String.Join(",", w.GetStreamTree().Nodes.Select(Function(n) CStr(n(0))))
                    End Function
        ' C is left out because the language match keeps case.
        Check(shown("Germany", False) = "A,B", "exact language")
        Check(shown("Germany", True) = "A", "favourites of the language")
        Check(shown(StringTable.GetString(1064332663), False) = "", "the show-all entry matches no language")
        ' The box is cleared so later tests see all streams.
        w.GetFavoritesOnlyCheck().Checked = False
    End Sub

    ' getStreamFromUID: the first stream with the uid, Nothing for none; an empty uid gets a GUID.
    Public Sub TestGetStreamFromUID()
        Dim list As New streamList()
        list.add("first", "", "", "", "", "", "", "", "", "", "x", False)
        ' Two streams share uid x, so the lookup must return the first.
        list.add("second", "", "", "", "", "", "", "", "", "", "x", False)
        list.add("fresh", "", "", "", "", "", "", "", "", "", "", False)
        Check(list.getStreamFromUID("x").title = "first", "first match")
        Check(list.getStreamFromUID("y") Is Nothing AndAlso list.getStreamFromUID("") Is Nothing, "no match")
        Dim g As Guid
        ' The third stream was added with an empty uid and must have been given a GUID.
        Check(Guid.TryParse(CType(list.list(2), stream).uid, g), "empty uid becomes a GUID")
    End Sub

    ' ImageEditor: mode 2 fits and letterboxes in black, other modes stretch; enlargeCover frames
    ' in white; the blocks keep the size and leave the source unchanged.
    Public Sub TestImageEditorSizes()
        Dim ed As New ImageEditor()
        Dim src As New Bitmap(New IO.MemoryStream(RedPng(100, 50)))
        ' Mode 2 fits the 100×50 picture into 240×172 with black bands: corner (5, 5) is black and
        ' the centre (120, 86) red.
        Dim fit As Bitmap = ed.resizeCover(src, 240, 172, 2)
        Check(fit.Size = New Size(240, 172) AndAlso fit.GetPixel(5, 5).ToArgb() = Color.Black.ToArgb() AndAlso fit.GetPixel(120, 86).R > 200, "fitted, letterboxed")
        ' Mode 0 stretches, so red reaches both corners of the 16×16 icon.
        Dim icon As Bitmap = ed.resizeCover(src, 16, 16, 0)
        Check(icon.Size = New Size(16, 16) AndAlso icon.GetPixel(0, 0).R > 200 AndAlso icon.GetPixel(15, 15).R > 200, "stretched")
        ' A 3-pixel frame makes 246×178: (1, 1) lies in the white frame, (3, 3) is the fitted
        ' picture's black corner.
        Dim framed As Bitmap = ed.enlargeCover(fit, 3)
        Check(framed.Size = New Size(246, 178) AndAlso framed.GetPixel(1, 1).ToArgb() = Color.White.ToArgb() AndAlso framed.GetPixel(3, 3).ToArgb() = Color.Black.ToArgb(), "white frame")
        Dim titled As Bitmap = ed.addBlockToCover(framed, "Title", "", "")
        ' Two forms of addBlockToCover: a title with two more texts, and a text with a colour.
        Dim banner As Bitmap = ed.addBlockToCover(framed, "plays", Color.Green)
        Check(titled.Size = framed.Size AndAlso banner.Size = framed.Size, "same size")
        ' Row 176 lies in the bottom frame, so a non-white pixel there shows the title band covers
        ' the bottom edge.
        Check(titled.GetPixel(1, 176).ToArgb() <> Color.White.ToArgb() AndAlso titled.GetPixel(1, 1).ToArgb() = Color.White.ToArgb(), "title band at the bottom")
        Check(banner.GetPixel(1, 1).G > banner.GetPixel(1, 1).R AndAlso banner.GetPixel(1, 176).ToArgb() = Color.White.ToArgb(), "state band at the top")
        ' The frame's bottom row is still white in framed, so the blocks were drawn on copies.
        Check(framed.GetPixel(1, 176).ToArgb() = Color.White.ToArgb(), "source unchanged")
    End Sub

    ' OnPlayerStateChanged/OnPlayStopClick: paused counts as playing (play/stop closes it);
    ' stopped makes it inactive (play/stop only closes); buffering makes the player active but
    ' not playing (play/stop asks whether to stop it); after a stop, playing starts again.
    Public Sub TestPlayerStateRules()
        Dim w As main = MainWindow()
        AddThroughDialog(w, "Rules", "mmsh://127.0.0.1/rules", "Peru", "")
        w.GetLanguageFilter().SelectedItem = "Peru"
        w.GetStreamTree().FocusedNode = NodeOf(w, "Rules")
        Check(w.isPlaying, "plays")
        ' OnPlayerStateChanged is private, so it is called by reflection; the checks' labels call
        ' state 3 paused and 2 buffering.
        Dim state As MethodInfo = GetType(main).GetMethod("OnPlayerStateChanged", BindingFlags.NonPublic Or BindingFlags.Instance)
        state.Invoke(w, New Object() {3})
        Check(w.isPlaying, "paused counts as playing")
        ClickOn(w.GetStatusPicture())
        Check(Not w.isPlaying AndAlso WaitFor(Function() w.GetMessageItem().Caption = "stopped", 2000), "play/stop closes a paused stream")
        Dim closed As Object = w.myPlayer
        ClickOn(w.GetStatusPicture())
        ' The stopped player is inactive: play/stop neither replaces it nor plays again.
        Check(w.myPlayer Is closed AndAlso Not w.isPlaying, "inactive: play/stop only closes")
        state.Invoke(w, New Object() {2})
        Check(Not w.isPlaying, "buffering is not playing")
        ClickOn(w.GetStatusPicture())
        ' Buffering makes the player active but not playing, so play/stop asks once; the answer
        ' leaves it stopped.
        Check(Dialogs.Seen.Count = 1 AndAlso w.myPlayer Is closed AndAlso Not w.isPlaying, "active, not playing: play/stop asks")
        state.Invoke(w, New Object() {0})
        ' After state 0, Enter creates a new player and plays.
        w.GetStreamTree().PerformKeyDown(Keys.Enter)
        Check(w.myPlayer IsNot closed AndAlso w.isPlaying, "after a stop, play starts again")
        ClickOn(w.GetStatusPicture())
        Check(Not w.isPlaying, "stopped")
    End Sub

    ' Adds a stream through the add button and editChannel, as a user does.
    Private Sub AddThroughDialog(ByVal w As main, ByVal title As String, ByVal link As String, ByVal lang As String, ByVal img As String, Optional ByVal more As Action(Of editChannel) = Nothing)
        Dim count As Integer = AppConstants.DefaultState.list.Count
        Dialogs.OnNext(Sub(f)
                           Dim d As editChannel = CType(f, editChannel)
                           d.TitleBox.Text = title
                           d.LinkBox.Text = link
                           d.LanguageBox.Text = lang
                           d.ImgUrlBox.Text = img
                           ' The optional action fills further fields, such as page URL, play path
                           ' or swfVfy, before OK.
                           If more IsNot Nothing Then more(d)
                           d.OkButton.PerformClick()
                       End Sub)
        w.GetAddStreamButton().PerformClick()
        Check(AppConstants.DefaultState.list.Count = count + 1, "editChannel adds " & title)
        ' Clearing Seen lets callers count only the windows shown after the add.
        Dialogs.Seen.Clear()
    End Sub

    Private Function Rows(ByVal w As main) As String
        ' Column 0 is the title and column 1 the language, joined as "title/language" per row.
        Return String.Join(",", w.GetStreamTree().Nodes.Select(Function(n) CStr(n(0)) & "/" & CStr(n(1))))
    End Function

    Private Function NodeOf(ByVal w As main, ByVal title As String) As TreeListNode
        ' Nothing when no row in the current view has the title.
        Return w.GetStreamTree().Nodes.FirstOrDefault(Function(n) CStr(n(0)) = title)
    End Function

    Private Function StreamOf(ByVal title As String) As stream
        ' Nothing when no listed stream has the title, which the delete checks rely on.
        Return AppConstants.DefaultState.list.Cast(Of stream)().FirstOrDefault(Function(s) s.title = title)
    End Function

    ' A click on a control, as the mouse gives it.
    Private Sub ClickOn(ByVal c As Control)
        ' OnClick is protected, so reflection calls it to raise Click as a mouse click does.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    Private Function RedPng(ByVal width As Integer, ByVal height As Integer) As Byte()
        Using b As New Bitmap(width, height), g As Graphics = Graphics.FromImage(b), m As New IO.MemoryStream()
            ' The whole picture is red, so any pixel inside a shown cover can be checked by its
            ' red value.
            g.Clear(Color.Red)
            b.Save(m, Imaging.ImageFormat.Png)
            Return m.ToArray()
        End Using
    End Function

    Private Function FreePort() As Integer
        ' Port 0 makes the system choose a free loopback port; the probe is stopped so the
        ' HttpListener can bind it.
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Return port
    End Function
End Module
