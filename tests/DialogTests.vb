''' <summary>
''' The program's dialogs (editChannel, the options dialog's export and
''' thumbnails, the library update, both merges, the new-version download), with files served on
''' 127.0.0.1; then mergechan's duplicate-title rule and Downloader's error event.
''' </summary>
Public Module DialogTests

    ''' <summary>
    ''' The language filter is set to the new stream's language first, so its row appears in the
    ''' tree once the toolbar button's editChannel form (filled by the queued action) is accepted.
    ''' </summary>
    Public Sub TestEditChannelAddsThenEdits()
        Dim window As main = MainWindow()
        window.GetLanguageFilter().Text = "France"
        Dialogs.OnNext(Sub(f)
                           Dim d As editChannel = CType(f, editChannel)
                           d.TitleBox.Text = "Added"
                           d.LanguageBox.Text = "France"
                           d.LinkBox.Text = "rtmp://127.0.0.1/live/added"
                           d.OkButton.PerformClick()
                       End Sub)
        window.GetAddStreamToolbarButton().PerformClick()
        ' The new stream is expected at the end of the list; its uid must be non-empty because the
        ' tree row is found by it below.
        Dim added As stream = CType(AppConstants.DefaultState.list(AppConstants.DefaultState.list.Count - 1), stream)
        Check(added.title = "Added" AndAlso added.link = "rtmp://127.0.0.1/live/added" AndAlso added.uid.Length > 0, "the new stream is in the list")
        ' Column 2 of a tree row holds the stream's uid, column 0 its title and column 1 its
        ' language; First throws when no row matches, which fails the test.
        Dim node As DevExpress.XtraTreeList.Nodes.TreeListNode = window.GetStreamTree().Nodes.First(Function(n) CStr(n(2)) = added.uid)
        Check(CStr(node(0)) = "Added" AndAlso CStr(node(1)) = "France", "and in the tree")

        ' Focusing the row picks the stream the edit menu opens; shown records the title the
        ' dialog was filled with, so the check proves it edits that stream.
        window.GetStreamTree().FocusedNode = node
        Dim shown As String = Nothing
        Dialogs.OnNext(Sub(f)
                           Dim d As editChannel = CType(f, editChannel)
                           shown = d.TitleBox.Text
                           d.TitleBox.Text = "Edited"
                           d.FavoriteCheckBox.Checked = True
                           d.OkButton.PerformClick()
                       End Sub)
        window.GetEditSourceMenuItem().PerformClick()
        ' The same object fetched before the edit now has the new title and favourite flag, so
        ' editing changes the listed stream in place rather than adding a new one.
        Check(shown = "Added" AndAlso added.title = "Edited" AndAlso added.favorite, "the stream is edited")
        Check(window.GetStreamTree().Nodes.Any(Function(n) CStr(n(2)) = added.uid AndAlso CStr(n(0)) = "Edited"), "its row is edited")
    End Sub

    Public Sub TestOptionsExportAndThumbnails()
        Dim folder As String = TempFolder()
        ' Delay 0 serves the cover at full speed; the saved cover.png is what the stream's imgURL
        ' points at.
        Dim base As String = Serve(folder, 0)
        MainWindow()
        Dim cover As New Bitmap(80, 60)
        cover.Save(folder & "cover.png", Imaging.ImageFormat.Png)
        ' The add arguments run title, swfURL, link, pageURL, playPath, language, xtra, swfVfy,
        ' description, imgURL, uid, favorite; the empty uid is replaced with a GUID, which then
        ' names the thumbnail files.
        AppConstants.DefaultState.add("Covered", "", "rtmp://127.0.0.1/live/c", "", "", "fr", "", "", "", base & "cover.png", "", False)
        Dim covered As stream = CType(AppConstants.DefaultState.list(AppConstants.DefaultState.list.Count - 1), stream)
        ' A file already in the cover folder, so the clear button's emptying can be seen.
        IO.File.WriteAllText(AppConstants.cover_directory & "old.jpg", "old")
        Dim options As New settings
        options.Show()

        options.SaveDialog.FileName = folder & "export.xml"
        ' No answer is queued for this click, so the save dialog closes without accepting; the
        ' check expects that dialog to be the only window seen and no file written.
        Dialogs.Seen.Clear()
        options.ExportButton.PerformClick()
        Check(Not IO.File.Exists(folder & "export.xml") AndAlso Dialogs.Seen.Count = 1, "a cancelled export writes nothing and shows no error: " & String.Join("|", Dialogs.Seen))
        ' PressAccept clicks the dialog's accept button, keeping the FileName set above.
        Dialogs.OnNext(AddressOf PressAccept)
        options.ExportButton.PerformClick()
        Dim doc As New Xml.XmlDocument
        doc.Load(folder & "export.xml")
        ' One channel element per listed stream, and the added stream's imgURL among the imgUrl
        ' elements.
        Check(doc.GetElementsByTagName("channel").Count = AppConstants.DefaultState.list.Count, "every stream is exported")
        Check(doc.GetElementsByTagName("imgUrl").Cast(Of Xml.XmlNode).Any(Function(n) n.InnerText = covered.imgURL), "with its fields")

        ' LetRun does nothing, so the thumbnail window runs until it closes by itself; after that
        ' the old file must be gone and the four sizes made.
        Dialogs.OnNext(AddressOf LetRun)
        options.ClearThumbsButton.PerformClick()
        Check(Not IO.File.Exists(AppConstants.cover_directory & "old.jpg"), "the thumbnail folder is emptied")
        ' The suffixes s, m, a and l follow the uid in each thumbnail's file name.
        For Each size As String In {"s", "m", "a", "l"}
            Check(IO.File.Exists(AppConstants.cover_directory & covered.uid & size & ".png"), "the thumbnail " & size & " is made")
        Next
        options.Close()
    End Sub

    Public Sub TestLibraryUpdateBecomesTheList()
        Dim folder As String = TempFolder()
        Dim cover As New Bitmap(80, 60)
        cover.Save(folder & "cover.png", Imaging.ImageFormat.Png)
        Dim imgURL As String = Serve(folder, 0) & "cover.png"
        Dim window As main = MainWindow()
        Dim entries As String = String.Empty
        For Each title As String In {"One", "Two", "Three"}
            entries &= "<stream><title>" & title & "</title><swfVfy/><swfURL/><link>rtmp://127.0.0.1/live/" & title & "</link><pageURL/><playPath/>" &
                "<language>Germany</language><xtra/><description/><imgURL>" & imgURL & "</imgURL><uid>uid-" & title & "</uid><favorite>False</favorite></stream>"
        Next
        Dim previous As String = Environment.CurrentDirectory
        ' The refresh button reads tmpLibrary.xml from the current directory, so the served folder
        ' is made current here and restored before the saved library is read.
        Environment.CurrentDirectory = folder
        ' A library without its version: the error is shown and Update is off.
        IO.File.WriteAllText(folder & "tmpLibrary.xml", "<data><date>2024-01-01</date>" & entries & "</data>")
        ' Kept to prove by reference that the failed update leaves the same list object in place.
        Dim before As streamList = AppConstants.DefaultState
        Dim canUpdate As Boolean = True
        ' The same answer serves both windows the failed update opens: it notes whether updateXML
        ' offered its Update button and cancels every window.
        Dim answer As Action(Of Form) = Sub(f)
                                            If TypeOf f Is updateXML Then canUpdate = CType(f, updateXML).UpdateButton.Enabled
                                            f.DialogResult = DialogResult.Cancel
                                        End Sub
        Dialogs.OnNext(answer)
        Dialogs.OnNext(answer)
        window.GetRefreshSourceButton().PerformClick()
        Check(Not canUpdate AndAlso Dialogs.Seen.Count = 2 AndAlso AppConstants.DefaultState Is before, "a half-read library can't replace the list")
        ' With a version element the library is complete; the check below expects its number, 7,
        ' to become StreamListVersion.
        IO.File.WriteAllText(folder & "tmpLibrary.xml", "<data><version>7</version><date>2024-01-01</date>" & entries & "</data>")
        window.GetLanguageFilter().Text = "Germany"
        ' The click is posted with BeginInvoke so it runs after this answer returns, while
        ' updateXML is shown; Dialogs.Reply gives Yes to the question box that follows.
        Dialogs.OnNext(Sub(f) f.BeginInvoke(New MethodInvoker(Sub() CType(f, updateXML).UpdateButton.PerformClick())))
        Dialogs.Reply(DialogResult.Yes)
        window.GetRefreshSourceButton().PerformClick()
        Environment.CurrentDirectory = previous
        Dim library As New Xml.XmlDocument
        library.Load(AppConstants.libraryFile)
        Check(library.GetElementsByTagName("stream").Count = 3 AndAlso AppConstants.StreamListVersion = 7, "the library is saved")
        ' The three library streams replace the list, in file order, rather than being added to
        ' it.
        Check(AppConstants.DefaultState.list.Count = 3 AndAlso CType(AppConstants.DefaultState.list(2), stream).title = "Three", "it is the channel list")
        Check(window.GetStreamTree().Nodes.Select(Function(n) CStr(n(0))).SequenceEqual({"One", "Two", "Three"}), "the tree shows it")
        ' The l thumbnail for uid-Three exists only if the cover at the served imgURL was fetched.
        Check(IO.File.Exists(AppConstants.cover_directory & "uid-Three" & "l.png"), "the slideshow makes the thumbnails")
    End Sub

    Public Sub TestMergeTextFile()
        Dim folder As String = TempFolder()
        Dim window As main = MainWindow()
        ' The checks expect a title between SWFObject and the next dot, then a following line with
        ' streamURL= for the link, SWF_URL_START for the swfURL and streamPage?i= for the pageURL;
        ' Third has no following line.
        IO.File.WriteAllLines(folder & "channels.txt", {
            "SWFObjectFirst.addVariable", ".addVariablestreamURL=rtmp://127.0.0.1/live/first&SWF_URL_STARThttp://127.0.0.1/p.swf&streamPage?i=11&.addVariable",
            "SWFObjectSecond.addParam", ".addVariablestreamURL=rtmp://127.0.0.1/live/second&streamPage?i=12&.addVariable",
            "SWFObjectThird.addVariable"})
        Dim count As Integer = AppConstants.DefaultState.list.Count
        Dim nodes As Integer = window.GetStreamTree().Nodes.Count
        ' The file dialog is answered after this answer returns: the answering timer can't
        ' fire again while it runs.
        Dialogs.OnNext(Sub(f) f.BeginInvoke(Sub()
                                                ' The answer for the open-file dialog is queued
                                                ' before Button1 opens it, with the file name
                                                ' already set on ofd.
                                                Dialogs.OnNext(AddressOf PressAccept)
                                                CType(f, mergechan).ofd.FileName = folder & "channels.txt"
                                                CType(f, mergechan).Button1.PerformClick()
                                                ' Closing mergechan lets the navigation click below
                                                ' return.
                                                f.Close()
                                            End Sub))
        window.GetFileNavItem().PerformClick()
        ' Two streams of the three title lines: the list and the tree each grow by two.
        Check(AppConstants.DefaultState.list.Count = count + 2 AndAlso window.GetStreamTree().Nodes.Count = nodes + 2, "two streams are imported, none from a last line without its variables")
        Dim first As stream = CType(AppConstants.DefaultState.list(count), stream)
        Check(first.title = "First" AndAlso first.link = "rtmp://127.0.0.1/live/first" AndAlso first.swfURL = "http://127.0.0.1/p.swf" AndAlso first.pageURL = "11", "with their fields")
        Check(CType(AppConstants.DefaultState.list(count + 1), stream).title = "Second", "the second one")
    End Sub

    Public Sub TestMergeOnlineXml()
        Dim count As Integer = AppConstants.DefaultState.list.Count
        ' Each article's tt, lg, ur and cn become title, language, link and xtra, as the check on
        ' the second one shows.
        MergeOnline({"Online A", "Online B"})
        Check(AppConstants.DefaultState.list.Count = count + 2, "two articles are imported")
        Dim b As stream = CType(AppConstants.DefaultState.list(count + 1), stream)
        Check(b.title = "Online B" AndAlso b.link = "http://127.0.0.1/Online B" AndAlso b.language = "it" AndAlso b.xtra = "7", "with their fields")
    End Sub

    Public Sub TestNewVersionDownloadsAndCancels()
        Dim folder As String = TempFolder()
        ' VB array bounds are inclusive, so this holds 300001 bytes; seed 1 makes the content the
        ' same on each run.
        Dim data(300000) As Byte
        Dim random As New Random(1)
        random.NextBytes(data)
        IO.File.WriteAllBytes(folder & "streamRecorderVF.msi", data)
        MainWindow()
        ' A delay of 2 ms per 16 KB gives 19 chunks, about 38 ms of sleeping, so the first
        ' download ends quickly.
        AppConstants.downloadURL = Serve(folder, 2)
        Dim target As String = AppPaths.downloadFolder & "streamRecorderVF.msi"
        ' A running program of this name is ended before the update is installed.
        Dim program As String = folder & "streamRecorder"
        ' A copy of sleep named streamRecorder runs for 60 seconds, so a process of that name is
        ' running when the update finishes; the test expects it to have ended.
        IO.File.Copy("/bin/sleep", program)
        Dim running As Process = Process.Start(program, "60")

        Dim dialog As New NewVersion
        dialog.Show()
        dialog.OkButton.PerformClick()
        Check(WaitFor(Function() dialog.IsDisposed, 20000), "the dialog closes at the end")
        ' The bar's maximum must equal the Content-Length the server sends, 300001.
        Check(dialog.DownloadBar.Maximum = data.Length, "the bar's end is the file size")
        Check(IO.File.ReadAllBytes(target).SequenceEqual(data), "the file is downloaded")
        Check(running.HasExited, "the running program is ended")

        AppConstants.dc = True
        ' At 50 ms per chunk the 19 chunks take about 950 ms, leaving time to see the bar move and
        ' press Cancel before the end.
        AppConstants.downloadURL = Serve(folder, 50)
        dialog = New NewVersion
        dialog.Show()
        dialog.OkButton.PerformClick()
        Check(WaitFor(Function() dialog.DownloadBar.Value > 0, 10000), "the bar moves")
        dialog.CancelButton.PerformClick()
        Pump(3000)
        ' The dialog must be gone and dc still True after the cancel.
        Check(dialog.IsDisposed AndAlso AppConstants.dc, "Cancel stops it before its end")
    End Sub

    ' The rules.

    Public Sub TestAboutOpensFromRibbonAndOkCloses()
        Dim window As main = MainWindow()
        Dim shown As Boolean
        ' The answer checks the shown window is About and presses its OK button; the check below
        ' reads the program's default About instance.
        Dialogs.OnNext(Sub(f)
                           shown = TypeOf f Is About
                           CType(f, About).OK_Button.PerformClick()
                       End Sub)
        window.GetAboutToolbarButton().PerformClick()
        Check(shown, "About shown from the ribbon's About item")
        Check(Not Global.streamRecorder.My.MyProject.Forms.About.Visible, "OK closes About")
    End Sub

    Public Sub TestMergeSkipsTitleAlreadyListed()
        MainWindow()
        ' The add arguments follow the order noted above; only the titles matter here.
        AppConstants.DefaultState.add("Known", "", "", "", "", "", "", "", "", "", "", False)
        AppConstants.DefaultState.add("recorded.flv", "", "", "", "", "", "", "", "", "", "", False)
        Dim count As Integer = AppConstants.DefaultState.list.Count
        ' The check expects "KNOWN" to be skipped against "Known" (case is ignored) and "Recorded"
        ' against "recorded.flv", so only "New one" is added.
        MergeOnline({"KNOWN", "Recorded", "New one"})
        Check(AppConstants.DefaultState.list.Count = count + 1 AndAlso CType(AppConstants.DefaultState.list(count), stream).title = "New one", "only the new title is added")
    End Sub

    Public Sub TestDownloaderRaisesErrorForMissingFile()
        ' An empty served folder, so any request gets 404.
        AppConstants.downloadURL = Serve(TempFolder(), 0)
        Dim d As New Downloader
        Dim failure As Exception = Nothing
        Dim ended As Boolean = False
        AddHandler d.TransferError, Sub(ex) failure = ex
        AddHandler d.TransferEnd, Sub() ended = True
        ' The file name is asked for under downloadURL; the 404 must come back as a WebException
        ' through TransferError, with no TransferEnd.
        d.DownloadFile("missing.msi", TempFolder() & "missing.msi")
        Check(WaitFor(Function() failure IsNot Nothing, 10000) AndAlso Not ended, "the error event is raised")
        Check(TypeOf failure Is Net.WebException, failure.ToString())
    End Sub

    ''' <summary>Serves online.xml with one article per title and merges it through mergechan.</summary>
    Private Sub MergeOnline(ByVal titles As String())
        MainWindow()
        Dim folder As String = TempFolder()
        Dim articles As String = String.Empty
        For Each title As String In titles
            articles &= "<article><tt>" & title & "</tt><lg>it</lg><fl>http://127.0.0.1/p.swf</fl><ur>http://127.0.0.1/" & title & "</ur>" &
                "<pg>page</pg><cl>path</cl><cn>7</cn></article>"
        Next
        IO.File.WriteAllText(folder & "online.xml", "<articles>" & articles & "</articles>")
        ' These two settings give mergechan the address and file name it downloads for the online
        ' merge.
        AppPaths.WriteSetting("merge", "path", Serve(folder, 0))
        AppPaths.WriteSetting("merge", "file", "online.xml")
        Dialogs.OnNext(Sub(f)
                           ' Button2 starts the online merge; closing the form afterwards lets the
                           ' navigation click below return.
                           CType(f, mergechan).Button2.PerformClick()
                           f.Close()
                       End Sub)
        MainWindow().GetFileNavItem().PerformClick()
    End Sub

    ''' <summary>Answers a file dialog with the file name set before it opened.</summary>
    Private Sub PressAccept(ByVal f As Form)
        ' The file name was set on the dialog before it opened, so accepting uses it.
        f.AcceptButton.PerformClick()
    End Sub

    ''' <summary>Lets a modal window run until it closes by itself.</summary>
    Private Sub LetRun(ByVal f As Form)
    End Sub

    ''' <summary>
    ''' Serves folder's files on a free port of 127.0.0.1 (404 for others), sleeping delayMs after
    ''' each 16 KB sent; the base address comes back.
    ''' </summary>
    Private Function Serve(ByVal folder As String, ByVal delayMs As Integer) As String
        ' Binding to port 0 lets the system pick a free loopback port; the probe is stopped so
        ' HttpListener can take the same port.
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim base As String = "http://127.0.0.1:" & CType(probe.LocalEndpoint, Net.IPEndPoint).Port & "/"
        probe.Stop()
        Dim listener As New Net.HttpListener
        ' HttpListener needs the prefix to end with a slash, which base does.
        listener.Prefixes.Add(base)
        listener.Start()
        Dim server As New Threading.Thread(
            Sub()
                While True
                    ' GetContext blocks until a request comes, so the loop waits between requests.
                    Dim context As Net.HttpListenerContext = listener.GetContext()
                    Try
                        ' The request path is unescaped before it is joined to the folder, so
                        ' /cover%20a.png maps to the file "cover a.png".
                        Dim path As String = folder & Uri.UnescapeDataString(context.Request.Url.AbsolutePath.TrimStart("/"c))
                        If IO.File.Exists(path) Then
                            Dim data As Byte() = IO.File.ReadAllBytes(path)
                            ' The length is set before writing so the client knows the full size,
                            ' which NewVersion uses as the bar's maximum.
                            context.Response.ContentLength64 = data.Length
                            ' For 300001 bytes this writes 18 chunks of 16384 and a last one of
                            ' 5089, sleeping after each.
                            For at As Integer = 0 To data.Length - 1 Step 16384
                                context.Response.OutputStream.Write(data, at, Math.Min(16384, data.Length - at))
                                Threading.Thread.Sleep(delayMs)
                            Next
                        Else
                            context.Response.StatusCode = 404
                        End If
                        ' A missing file gets an empty 404 response, closed like a found one.
                        context.Response.Close()
                    Catch ex As Exception
                    End Try
                End While
            End Sub)
        ' A background thread does not keep the test process alive after the tests end.
        server.IsBackground = True
        server.Start()
        Return base
    End Function
End Module
