' Handles the main window's events for a list of streams held in AppConstants.DefaultState.list:
' it shows them in a tree, writes them back to the stream list XML file, builds cover images and
' starts playback. Each tree node keeps the stream's uid in column 2, and every handler finds the
' stream again through getStreamFromUID on that value. Playback runs either in the embedded
' myPlayer, which draws into the preview picture, or in an external process. The player's state
' events set the shared flags _playerActive, isPlaying, _isLoadingStream and _skipFocusUpdate,
' which decide whether later clicks and focus changes redraw covers, close the player or start a
' stream. Cover images are cached per stream as uid.jpg and uidlarge.jpg in cover_directory.
Imports DevExpress.XtraTreeList.Nodes
Imports System.IO
Imports System.Net
Imports System.Drawing.Imaging
Imports playerLib
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen
Imports System.Xml
Imports DevExpress.XtraNavBar

Partial Public Class main
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Node whose column 2 uid OnPlayerStateChanged reads when it redraws covers; PlaySelected,
    ''' OnSelectionChanged and OnFocusedNodeChanged set it.
    ''' </summary>
    Public selectedNode As DevExpress.XtraTreeList.Nodes.TreeListNode
    Private _statusMessage As String
    Private _streamView As StreamListView
    Private _sidePanel As DownloadListControl
    ''' <summary>
    ''' While True, OnFocusedNodeChanged returns at once, so moving focus does not paint covers over
    ''' the video; set after an embedded start and on pause (state 3), cleared on buffering (state
    ''' 2).
    ''' </summary>
    Private _skipFocusUpdate As Boolean
    ''' <summary>
    ''' True after player states 1, 2 and 3 and False after state 0; PlaySelected reads it to ask
    ''' before replacing the embedded player, and OnPlayStopClick reads it to choose between closing
    ''' and playing.
    ''' </summary>
    Private _playerActive As Boolean
    ''' <summary>
    ''' True for states 1 and 3 (playing and paused), False for 0 and 2.
    ''' </summary>
    Public isPlaying As Boolean
    ''' <summary>
    ''' OnPendingActionTick clears this flag on the next timer tick after it is set.
    ''' </summary>
    Private _hasPendingAction As Boolean
    Private _pendingAction As String
    Private _isLoadingStream As Boolean
    ''' <summary>
    ''' Its refresh and updateStatus events go to ProcessEvents and OnPlayerStateChanged; because
    ''' the field is WithEvents, assigning a new instance in PlaySelected moves those handlers to
    ''' that instance.
    ''' </summary>
    Public WithEvents myPlayer As playerLib.control

#Region "XMLFUNCTION"

    ''' <summary>
    ''' Builds the whole document in memory and writes it once at the end: a channels root with a
    ''' return element, an empty config element, then one channel element per list item, in list
    ''' order. Any exception, such as a list item that is not a stream, is shown in a message box.
    ''' </summary>
    Private Sub SaveStreamList()
        Dim doc As New XmlDocument()
        Dim root As XmlElement = doc.CreateElement("channels")
        Try




            ' ValidateStreamFile parses the first return element as an Integer, so
            ' StreamListVersion must stay integer text.
            Dim versionElem As XmlElement = doc.CreateElement("return")
            versionElem.InnerText = AppConstants.StreamListVersion

            root.AppendChild(versionElem)

            Dim ConfElem As XmlElement = doc.CreateElement("config")
            ConfElem.InnerText = String.Empty
            root.AppendChild(ConfElem)

            ' Each item is cast to stream for every field, and each channel gets the same twelve
            ' children in the same order.
            For i As Integer = 0 To AppConstants.DefaultState.list.Count - 1

                ' Create elements
                Dim channelNode As XmlElement = doc.CreateElement("channel")

                ' Titles
                Dim titleElem As XmlElement = doc.CreateElement("title")
                titleElem.InnerText = CType(AppConstants.DefaultState.list.Item(i), stream).title
                channelNode.AppendChild(titleElem)

                ' swfVfy
                Dim swfVfyElem As XmlElement = doc.CreateElement("swfVfy")
                swfVfyElem.InnerText = CType(AppConstants.DefaultState.list.Item(i), stream).swfVfy
                channelNode.AppendChild(swfVfyElem)

                ' swfURL
                Dim swfURLelem As XmlElement = doc.CreateElement("swfURL")
                swfURLelem.InnerText = CType(AppConstants.DefaultState.list.Item(i), stream).swfURL
                channelNode.AppendChild(swfURLelem)

                ' Link
                Dim linkElem As XmlElement = doc.CreateElement("link")
                linkElem.InnerText = CType(AppConstants.DefaultState.list.Item(i), stream).link
                channelNode.AppendChild(linkElem)

                ' page link
                Dim pagelinkElem As XmlElement = doc.CreateElement("pageURL")
                pagelinkElem.InnerText = CType(AppConstants.DefaultState.list.Item(i), stream).pageURL
                channelNode.AppendChild(pagelinkElem)

                ' playpath
                Dim playpath As XmlElement = doc.CreateElement("playPath")
                playpath.InnerText = CType(AppConstants.DefaultState.list.Item(i), stream).playPath
                channelNode.AppendChild(playpath)

                ' language
                Dim languageElem As XmlElement = doc.CreateElement("language")
                languageElem.InnerText = CType(AppConstants.DefaultState.list.Item(i), stream).language
                channelNode.AppendChild(languageElem)

                ' xtra
                Dim xtraElem As XmlElement = doc.CreateElement("xtra")
                xtraElem.InnerText = CType(AppConstants.DefaultState.list.Item(i), stream).xtra
                channelNode.AppendChild(xtraElem)

                ' description
                Dim descriptionElem As XmlElement = doc.CreateElement("description")
                descriptionElem.InnerText = CType(AppConstants.DefaultState.list.Item(i), stream).description
                channelNode.AppendChild(descriptionElem)

                ' imgURL
                Dim imgURLElem As XmlElement = doc.CreateElement("imgURL")
                imgURLElem.InnerText = CType(AppConstants.DefaultState.list.Item(i), stream).imgURL
                channelNode.AppendChild(imgURLElem)

                ' uid
                Dim uidElem As XmlElement = doc.CreateElement("uid")
                uidElem.InnerText = CType(AppConstants.DefaultState.list.Item(i), stream).uid
                channelNode.AppendChild(uidElem)

                ' favorite
                Dim favElem As XmlElement = doc.CreateElement("favorite")
                ' The Boolean becomes the text True or False.
                favElem.InnerText = CType(AppConstants.DefaultState.list.Item(i), stream).favorite
                channelNode.AppendChild(favElem)

                root.AppendChild(channelNode)

            Next i
            ' The root is attached only after all channels are built, so the document ends up with
            ' a single root element.
            doc.AppendChild(root)
            ' Overwrites the file at StreamListFile.
            doc.Save(AppConstants.StreamListFile)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

    End Sub
#End Region


    ''' <summary>
    ''' Fills the three node columns with title, language and uid; column 2 holds the uid that every
    ''' handler reads back through Item(2).
    ''' </summary>
    Public Sub addItemProc(ByVal mytitle As String, ByVal mySWFURL As String, ByVal myLink As String, ByVal myPageURL As String, ByVal myplaypath As String, ByVal myLang As String, ByVal myXtra As String, ByVal SwfVfy As String, ByVal description As String, ByVal imgURL As String, ByVal uid As String, ByVal inFav As Boolean)
        With Me.GetStreamTree()
            ' A Nothing parent adds the node at root level.
            Dim node As TreeListNode = .AppendNode(New Object() {mytitle, myLang, uid}, Nothing)

            ' The icon index comes from GetOrAddImageIndex keyed by the uid, and the same index is
            ' used for the selected state so the icon does not change when the node is selected.
            node.ImageIndex = ApplicationHelpers.GetOrAddImageIndex(1, GetIconImageList(), CStr(node.Item(2)))
            node.SelectImageIndex = node.ImageIndex
        End With

    End Sub

    ''' <summary>
    ''' The cached uid.jpg holds the enlarged cover with its title block; stateText and stateColor
    ''' add a second block on top for the player state, and that result is only shown, never saved.
    ''' </summary>
    Private Sub ShowThumbnail(channel As stream, stateText As String, ByVal stateColor As System.Drawing.Color)
        Dim cover As Bitmap

        Dim editor As New ImageEditor
        ' With a cached uid.jpg only the state block is added, and nothing is downloaded.
        If IO.File.Exists(AppConstants.cover_directory + channel.uid + ".jpg") Then
            cover = ApplicationHelpers.LoadBitmap(AppConstants.cover_directory + channel.uid + ".jpg")
            cover = editor.addBlockToCover(cover, stateText, stateColor)
            Me.GetPreviewPicture().BackgroundImage = cover
        Else
            ' Placeholder source, used when the download or decode fails.
            Dim source As New Bitmap(ImageResources.PaintBuffer)
            Try
                ' With no image URL the placeholder cover is built and nothing is written, so
                ' every later call builds it again.
                If channel.imgURL.Length = 0 Then

                    cover = editor.resizeCover(source, 240, 172, 2)


                    cover = editor.enlargeCover(cover, 3)
                    cover = editor.addBlockToCover(cover, channel.title, String.Empty, String.Empty)
                    cover = editor.addBlockToCover(cover, stateText, stateColor)
                    GetPreviewPicture().BackgroundImage = cover


                    Exit Sub
                End If
                ' The whole image is downloaded into memory and then decoded from the memory
                ' stream.
                Dim client As New WebClient()
                Dim imgStream As New IO.MemoryStream(client.DownloadData(channel.imgURL))
                source = New Bitmap(imgStream)
                ' uid.jpg is first written as a 16x16 cover and then overwritten below with the
                ' enlarged, titled cover.
                cover = editor.resizeCover(source, 16, 16, 0)
                cover.Save(AppConstants.cover_directory + channel.uid + ".jpg")
                cover = editor.resizeCover(source, 240, 172, 2)
                cover.Save(AppConstants.cover_directory + channel.uid + "large.jpg")
                cover = editor.enlargeCover(cover, 3)
                cover = editor.addBlockToCover(cover, channel.title, String.Empty, String.Empty)
                ' Saved before the state block is added, so the next call can put a different
                ' state block on the same cached file.
                cover.Save(AppConstants.cover_directory + channel.uid + ".jpg")
                cover = editor.addBlockToCover(cover, stateText, stateColor)
                GetPreviewPicture().BackgroundImage = cover
            Catch ex As Exception
                ' source is still PaintBuffer if the download or decode failed, but it is the
                ' downloaded picture if a later resize or save failed.
                cover = editor.resizeCover(source, 240, 172, 2)


                cover = editor.enlargeCover(cover, 3)
                cover = editor.addBlockToCover(cover, channel.title, String.Empty, String.Empty)
                cover = editor.addBlockToCover(cover, stateText, stateColor)
                Me.GetPreviewPicture().BackgroundImage = cover

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Shows the preview picture and hides _streamView. With a cache it loads uid.jpg into the
    ''' preview and uidlarge.jpg into the cover picture; without one it builds both images as
    ''' ShowThumbnail does, but with no state block.
    ''' </summary>
    Private Sub ShowStreamImages(ByVal channel As stream)
        Me.GetPreviewPicture().Visible = True
        Me._streamView.Visible = False
        If IO.File.Exists(AppConstants.cover_directory + channel.uid + ".jpg") Then
            ' The old images are kept so they can be disposed only after the controls hold the new
            ' ones; disposing an image that is still displayed would break painting.
            Dim oldPreview As Image = Me.GetPreviewPicture().BackgroundImage, oldCover As Image = Me.GetCoverPicture().BackgroundImage
            Me.GetPreviewPicture().BackgroundImage = ApplicationHelpers.LoadBitmap(AppConstants.cover_directory + channel.uid + ".jpg")
            Me.GetCoverPicture().BackgroundImage = ApplicationHelpers.LoadBitmap(AppConstants.cover_directory + channel.uid + "large.jpg")
            If oldPreview IsNot Nothing Then oldPreview.Dispose()
            If oldCover IsNot Nothing Then oldCover.Dispose()
        Else
            ' Every path below replaces this source before it is used.
            Dim source As New Bitmap(ImageResources.PaintBuffer2)
            Try
                Dim editor As ImageEditor
                Dim cover As Bitmap

                If channel.imgURL.Length = 0 Then


                    ' Uses the PaintBuffer resource itself rather than a copy.
                    source = ImageResources.PaintBuffer
                    editor = New ImageEditor
                    cover = editor.resizeCover(source, 240, 172, 2)

                    ' The cover picture gets the plain 240x172 cover; the video panel gets the
                    ' enlarged one with the title block.
                    Me.GetCoverPicture().BackgroundImage = cover
                    cover = editor.enlargeCover(cover, 3)
                    cover = editor.addBlockToCover(cover, channel.title, String.Empty, String.Empty)
                    Me.GetPreviewPicture().BackgroundImage = cover

                    Exit Sub
                End If
                ' Same order as in ShowThumbnail: a 16x16 uid.jpg, then uidlarge.jpg, then uid.jpg
                ' overwritten with the enlarged, titled cover after the preview shows it.
                Dim client As New WebClient()
                Dim imgStream As New IO.MemoryStream(client.DownloadData(channel.imgURL))
                source = New Bitmap(imgStream)
                editor = New ImageEditor
                cover = editor.resizeCover(source, 16, 16, 0)
                cover.Save(AppConstants.cover_directory + channel.uid + ".jpg")
                cover = editor.resizeCover(source, 240, 172, 2)
                Me.GetCoverPicture().BackgroundImage = cover
                cover.Save(AppConstants.cover_directory + channel.uid + "large.jpg")
                cover = editor.enlargeCover(cover, 3)
                cover = editor.addBlockToCover(cover, channel.title, String.Empty, String.Empty)
                Me.GetPreviewPicture().BackgroundImage = cover
                cover.Save(AppConstants.cover_directory + channel.uid + ".jpg")
            Catch ex As Exception
                ' On any failure both pictures get the placeholder and no file is written.
                source = ImageResources.PaintBuffer
                Dim editor As New ImageEditor
                Dim cover As Bitmap = editor.resizeCover(source, 240, 172, 2)

                Me.GetCoverPicture().BackgroundImage = cover
                cover = editor.enlargeCover(cover, 3)
                cover = editor.addBlockToCover(cover, channel.title, String.Empty, String.Empty)
                Me.GetPreviewPicture().BackgroundImage = cover
            End Try

        End If
    End Sub


    ''' <summary>
    ''' Sends the first selected stream to one of two routes. If VLC-only mode is set or the link
    ''' begins with MMST or MMSH, it goes to the embedded player; otherwise it goes to an external
    ''' process. The outer Catch silently swallows failures, such as Substring on a link shorter
    ''' than four characters.
    ''' </summary>
    Private Sub PlaySelected()


        Try

            Me._isLoadingStream = True
            If Me.GetStreamTree().Selection(0) Is Nothing Then Exit Sub
            selectedNode = Me.GetStreamTree().Selection(0)
            ' Set before anything else so a buffering event (state 2) raised while the stream
            ' starts does not redraw the cover images; it is cleared again only when the player
            ' reports state 0 or the user stops the active player at the prompt.
            Dim selectedStream As stream = AppConstants.DefaultState.getStreamFromUID(CStr(Me.GetStreamTree().Selection(0).Item(2)))
            If AppConstants.info_VLC_only Or selectedStream.link.Substring(0, 4).ToUpper = "MMST" Or selectedStream.link.Substring(0, 4).ToUpper = "MMSH" Then
                ' An active embedded player is never switched silently. Yes closes the current
                ' movie and clears _isLoadingStream, No leaves it playing, and both return without
                ' starting the new stream.
                If _playerActive Then
                    Dim pickMessage As Long
                    ' The MsgBoxResult goes through CInt into a Long and is compared with
                    ' MsgBoxResult.Yes.
                    pickMessage = CInt(MsgBox("notsupported_ch_stop", MsgBoxStyle.YesNo))
                    If pickMessage = MsgBoxResult.Yes Then
                        Me._isLoadingStream = False
                        Me.myPlayer.closeMovie()
                        Exit Sub
                    End If
                    Exit Sub
                End If
                If Not selectedStream Is Nothing Then

                    ' The previous player is closed and released before a new instance is created,
                    ' so only one player draws into the preview.
                    If Not myPlayer Is Nothing Then
                        Me.myPlayer.closeMovie()
                        myPlayer = Nothing
                    End If
                    ' The cover is drawn first so the preview shows it until video arrives.
                    Me.ShowStreamImages(selectedStream)
                    Me.myPlayer = New playerLib.controlClass()
                    ' The preview picture's handle and the form's handle are given to the player
                    ' before playMovie is called.
                    Me.myPlayer.setHWND2(Me.GetPreviewPicture().Handle, Me.Handle)
                    Me.myPlayer.playMovie(selectedStream.getPlayingString())
                    Me.UpdateStatusImage(False)
                    ' Keeps focus changes from repainting over the video until buffering (state 2)
                    ' clears the flag.
                    _skipFocusUpdate = True
                    Exit Sub
                End If
            ElseIf selectedNode IsNot Nothing AndAlso Not selectedStream Is Nothing Then
                Try
                    Dim proc As New System.Diagnostics.Process
                    If selectedStream.link.Substring(0, 4).ToUpper = "MMST" Or selectedStream.link.Substring(0, 4).ToUpper = "MMSH" Then
                        proc.StartInfo.FileName = AppConstants.PlayerLocation
                        proc.StartInfo.UseShellExecute = True
                        proc.StartInfo.Arguments = selectedStream.link
                    Else
                        ' CreateNoWindow only takes effect with UseShellExecute False.
                        proc.StartInfo.FileName = "player"
                        proc.StartInfo.UseShellExecute = False
                        proc.StartInfo.CreateNoWindow = True
                        proc.StartInfo.Arguments = "noskin" + selectedStream.getExtPlayingString()
                    End If
                    ' A failure to start the process is shown in a message box instead of reaching
                    ' the outer silent Catch.
                    proc.Start()
                Catch ex As Exception
                    MsgBox(ex.Message.ToString)
                End Try

            End If
        Catch ex As Exception

        End Try
    End Sub
#Region "UI_Elements"
    Private Sub ShowOptionsDialog(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles OptionsButton.ItemClick, OptionsToolbarButton.ItemClick
        My.Forms.settings.ShowDialog()
    End Sub

    Private Sub OnPlayMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayMenuItem.Click
        PlaySelected()
    End Sub
    ''' <summary>
    ''' Edits the first selected stream in a fresh editChannel dialog, which is disposed after it
    ''' closes; Edit and Rename share this handler, and errors are swallowed.
    ''' </summary>
    Private Sub OnEditStreamClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditSourceMenuItem.Click, RenameMenuItem.Click
        Try

            If Me.GetStreamTree().Selection IsNot Nothing Then
                Dim selectedStream As stream = AppConstants.DefaultState.getStreamFromUID(CStr(Me.GetStreamTree().Selection(0).Item(2)))

                If Not selectedStream Is Nothing Then
                    Dim streamEdit As New editChannel
                    streamEdit.editthisStream(selectedStream)
                    streamEdit.ShowDialog()
                    streamEdit.Dispose()
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Uses the shared default editChannel form and passes Nothing instead of a stream; unlike the
    ''' edit handler, it does not create or dispose a new instance.
    ''' </summary>
    Private Sub AddStream()
        My.Forms.editChannel.editthisStream(Nothing)
        My.Forms.editChannel.ShowDialog()
    End Sub
    Private Sub OnAddStreamClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewNavItem.LinkClicked
        AddStream()
    End Sub
    Private Sub OnMergeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileNavItem.LinkClicked
        My.Forms.mergechan.ShowDialog()
    End Sub

    ''' <summary>
    ''' Pumps the message queue whenever the player raises refresh, so the window keeps painting;
    ''' other handlers, such as clicks, can run inside this call.
    ''' </summary>
    Private Sub ProcessEvents() Handles myPlayer.refresh
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Only stores the text; no code here displays it.
    ''' </summary>
    Public Sub modifyStatus(ByVal msg As String)
        _statusMessage = msg
    End Sub

    ''' <summary>
    ''' Maps player states: 0 stopped, 1 playing, 2 buffering, 3 paused. States 0 and 2 read
    ''' selectedNode with no guard, so it must be set before the player raises them; PlaySelected
    ''' sets it before starting.
    ''' </summary>
    Private Sub OnPlayerStateChanged(ByVal status As Integer) Handles myPlayer.updateStatus


        Select Case status
            Case 0
                modifyStatus("stopped")
                isPlaying = False
                ' On stop the preview shows the cached cover with a green to_play block, and
                ' _isLoadingStream is cleared so later buffering events may redraw covers.
                ShowThumbnail(AppConstants.DefaultState.getStreamFromUID(CStr(selectedNode.Item(2))), "to_play", Color.Green)
                _playerActive = False
                _isLoadingStream = False
            Case 1
                modifyStatus("plays")
                isPlaying = True
                _playerActive = True

            Case 2
                modifyStatus("buffer")
                isPlaying = False
                ' During a start PlaySelected has set _isLoadingStream, so buffering does not
                ' paint the cover over the video that is arriving.
                If Not _isLoadingStream Then
                    ShowStreamImages(AppConstants.DefaultState.getStreamFromUID(CStr(selectedNode.Item(2))))
                End If

                ' Buffering re-enables focus updates and is the only state that passes True to
                ' UpdateStatusImage.
                _skipFocusUpdate = False
                _playerActive = True
                UpdateStatusImage(True)
            Case 3
                modifyStatus("paused")
                ' Paused counts as playing, so OnPlayStopClick closes a paused player rather than
                ' restarting it.
                isPlaying = True
                _skipFocusUpdate = True
                _playerActive = True
                UpdateStatusImage(False)
        End Select


    End Sub

    ''' <summary>
    ''' Does nothing until PlaySelected has created a player.
    ''' </summary>
    Private Sub CloseMovie() Handles CloseSourceButton.ItemClick
        If Not myPlayer Is Nothing Then

            myPlayer.closeMovie()

        End If
    End Sub

    Private Sub ShowDialogFromMenu(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        My.Forms.CheckConnection.ShowDialog()
    End Sub

    ''' <summary>
    ''' Every selection change starts playback of the first selected node; an empty selection does
    ''' nothing.
    ''' </summary>
    Private Sub OnSelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StreamTree.SelectionChanged
        If GetStreamTree().Selection.Count = 0 Then Exit Sub
        If GetStreamTree().Selection.Count >= 0 Then
            selectedNode = GetStreamTree().Selection(0)
        End If

        PlaySelected()
    End Sub

    Private Sub OnListMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles StreamTree.MouseUp

    End Sub

    ''' <summary>
    ''' Shows the covers of the newly focused stream and refreshes its icon; it is skipped while
    ''' _skipFocusUpdate is set, and errors such as a Nothing node are swallowed.
    ''' </summary>
    Private Sub OnFocusedNodeChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.FocusedNodeChangedEventArgs) Handles StreamTree.FocusedNodeChanged
        Try

            If _skipFocusUpdate Then Exit Sub
            Me.selectedNode = e.Node

            ShowStreamImages(AppConstants.DefaultState.getStreamFromUID(CStr(selectedNode.Item(2))))
            selectedNode.ImageIndex = ApplicationHelpers.GetOrAddImageIndex(1, GetIconImageList(), CStr(selectedNode.Item(2)))
            selectedNode.SelectImageIndex = selectedNode.ImageIndex
        Catch ex As Exception

        End Try
    End Sub


#End Region

#Region "DATAHANDLE"


    ''' <summary>
    ''' Copies the stream's fields into addItemProc's parameters; the stream itself changes only
    ''' when its uid is empty.
    ''' </summary>
    Private Sub AddStreamNode(ByVal data As stream)
        Dim mytitle As String = data.title
        Dim mylang As String = data.language
        Dim myswfurl As String = data.swfURL
        Dim myLink As String = data.link
        Dim pageLink As String = data.pageURL
        Dim playPath As String = data.playPath
        Dim xtra As String = data.xtra
        Dim swfvfy As String = data.swfVfy

        Dim description As String = data.description

        Dim imgURL As String = data.imgURL

        Dim inFav As Boolean = data.favorite

        Dim uid As String = data.uid

        ' Streams without a uid get a fresh GUID, kept in the stream too, so the node still has a
        ' non-empty key in column 2 that finds it.
        If uid.Length = 0 Then uid = System.Guid.NewGuid.ToString() : data.uid = uid
        addItemProc(mytitle, myswfurl, myLink, pageLink, playPath, mylang, xtra, swfvfy, description, imgURL, uid, inFav)
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from scratch out of the whole list. The text showAll turns off the
    ''' language filter; any other text must equal the stream's language exactly. The favorites
    ''' check applies in both branches, so filter de with the check on lists only streams whose
    ''' language is de and whose favorite is True.
    ''' </summary>
    Public Sub updateSelection()


        If Me.GetLanguageFilter().Text = "showAll" Then

            Me.GetStreamTree().ClearNodes()
            _streamView.Clear()
            ' BeginUnboundLoad and EndUnboundLoad bracket the additions so the tree is updated
            ' once, not once per node.
            Me.GetStreamTree().BeginUnboundLoad()
            For i As Integer = 0 To AppConstants.DefaultState.list.Count - 1

                ' When FavoritesOnlyCheck is checked, only favorites are listed.
                If Me.GetFavoritesOnlyCheck().Checked Then
                    If CType(AppConstants.DefaultState.list.Item(i), stream).favorite Then
                        AddStreamNode(CType(AppConstants.DefaultState.list.Item(i), stream))
                    End If
                Else
                    AddStreamNode(CType(AppConstants.DefaultState.list.Item(i), stream))
                End If

            Next i
            Me.GetStreamTree().EndUnboundLoad()

        Else
            Me.GetStreamTree().ClearNodes()
            _streamView.Clear()
            Me.GetStreamTree().BeginUnboundLoad()
            For i As Integer = 0 To AppConstants.DefaultState.list.Count - 1

                If CType(AppConstants.DefaultState.list.Item(i), stream).language = Me.GetLanguageFilter().Text Then
                    If Me.GetFavoritesOnlyCheck().Checked Then

                        If CType(AppConstants.DefaultState.list.Item(i), stream).favorite Then
                            AddStreamNode(CType(AppConstants.DefaultState.list.Item(i), stream))
                        End If
                    Else
                        AddStreamNode(CType(AppConstants.DefaultState.list.Item(i), stream))
                    End If

                End If
            Next i
            Me.GetStreamTree().EndUnboundLoad()
        End If

    End Sub

    Private Sub OnFilterChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LanguageFilter.SelectedIndexChanged
        updateSelection()
    End Sub

    ''' <summary>
    ''' Refreshes the cover cache for every stream with an image URL: it writes uidlarge.jpg and the
    ''' enlarged, titled uid.jpg, but no 16x16 file, and changes no controls. A failing stream is
    ''' skipped silently and the loop goes on.
    ''' </summary>
    Private Sub GenerateThumbnails()
        Dim p As Integer
        Dim source As Bitmap
        Dim editor As ImageEditor
        Dim cover As Bitmap
        For p = 0 To AppConstants.DefaultState.list.Count - 1
            Try

                ' Streams without an image URL get no files, so ShowStreamImages builds their
                ' placeholder on demand.
                If (CType(AppConstants.DefaultState.list.Item(p), stream).imgURL.Length = 0) Then
                    Continue For
                End If

                Dim client As New WebClient()
                Dim imgStream As New IO.MemoryStream(client.DownloadData(CType(AppConstants.DefaultState.list.Item(p), stream).imgURL))
                source = New Bitmap(imgStream)

                editor = New ImageEditor

                cover = editor.resizeCover(source, 240, 172, 2)
                ' uidlarge.jpg is written before uid.jpg so that, once uid.jpg exists, the cover
                ' picture file is already there.
                cover.Save(AppConstants.cover_directory + CType(AppConstants.DefaultState.list.Item(p), stream).uid + "large.jpg")

                cover = editor.enlargeCover(cover, 3)
                cover = editor.addBlockToCover(cover, CType(AppConstants.DefaultState.list.Item(p), stream).title, String.Empty, String.Empty)

                cover.Save(AppConstants.cover_directory + CType(AppConstants.DefaultState.list.Item(p), stream).uid + ".jpg")
            Catch ex As Exception
            End Try

        Next p
    End Sub


    Private Sub OnAddMenuClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles AddStreamToolbarButton.ItemClick, AddStreamButton.ItemClick
        AddStream()
    End Sub

    ''' <summary>
    ''' Removes the first selected stream from the list, then its node; nothing is saved here, so
    ''' the removal reaches the file only when SaveStreamList runs later.
    ''' </summary>
    Private Sub DeleteSelectedStream()
        Try
            If Not Me.GetStreamTree().Selection(0) Is Nothing Then
                Dim selectedStream As stream = AppConstants.DefaultState.getStreamFromUID(CStr(Me.GetStreamTree().Selection(0).Item(2)))
                If Not selectedStream Is Nothing Then

                    AppConstants.DefaultState.list.Remove(selectedStream)
                    Me.GetStreamTree().Nodes.Remove(Me.GetStreamTree().Selection(0))
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub OnDeleteClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveStreamButton.ItemClick, RemoveSourceMenuItem.Click, DeleteNavItem.LinkClicked
        DeleteSelectedStream()
    End Sub

    ''' <summary>
    ''' Delete removes and Enter plays the selected stream.
    ''' </summary>
    Private Sub OnListKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles StreamTree.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                DeleteSelectedStream()
            Case Keys.Enter
                PlaySelected()
        End Select
    End Sub

    Private Sub OnPlayStopClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusPicture.Click
        ' With no active player this only closes whatever is loaded; an active player is closed if
        ' playing or paused, and otherwise PlaySelected asks whether to stop it.
        If Not _playerActive Then
            CloseMovie()
        Else
            If Me.isPlaying Then
                CloseMovie()
                Exit Sub
            Else
                ' UpdateStatusImage(False) runs after PlaySelected whether or not a new stream
                ' started.
                PlaySelected()
                UpdateStatusImage(False)
            End If
        End If

    End Sub

    Private Sub OnFavoriteClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FavoriteMenuItem.Click
        SetFavorite(True)
    End Sub

    ''' <summary>
    ''' Sets the stream's favorite flag and gives the node icon 0 for a favorite and 1 otherwise.
    ''' With the favorites-only check on, removing a favorite also removes its node, so the tree
    ''' matches what updateSelection would show without a rebuild.
    ''' </summary>
    Private Sub SetFavorite(ByVal fav As Boolean)
        Try


            If Not Me.GetStreamTree().Selection Is Nothing Then
                Dim selectedStream As stream = AppConstants.DefaultState.getStreamFromUID(CStr(Me.GetStreamTree().Selection(0).Item(2)))
                If Not selectedStream Is Nothing Then

                    selectedStream.favorite = fav
                    If fav Then
                        Me.GetStreamTree().Selection(0).ImageIndex = 0
                        Me.GetStreamTree().Selection(0).SelectImageIndex = 0
                    Else
                        Me.GetStreamTree().Selection(0).ImageIndex = 1
                        Me.GetStreamTree().Selection(0).SelectImageIndex = 1
                        If GetFavoritesOnlyCheck().Checked Then
                            Me.GetStreamTree().Nodes.Remove(Me.GetStreamTree().Selection(0))
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub OnUnfavoriteClick(ByVal sender As Object, ByVal e As EventArgs) Handles UnfavoriteMenuItem.Click
        SetFavorite(False)

    End Sub

    Private Sub OnFavoritesOnlyChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FavoritesOnlyCheck.CheckedChanged
        updateSelection()
    End Sub

    ''' <summary>
    ''' A missing file, malformed XML, a missing return element or text that is not an integer all
    ''' lead to the frmNoConfigFile dialog.
    ''' </summary>
    Private Sub ValidateStreamFile()
        Dim doc As New XmlDocument()
        Try

            doc.Load(AppConstants.StreamListFile)
            Dim version As Integer = CInt(doc.DocumentElement.GetElementsByTagName("return")(0).InnerText)

        Catch ex As Exception
            My.Forms.frmNoConfigFile.ShowDialog()
        End Try



    End Sub

    Private Sub ShowAbout(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles AboutButton.ItemClick, AboutToolbarButton.ItemClick
        My.Forms.About.ShowDialog()
    End Sub

    Private Sub OnSecondaryDialogMenuClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles CheckConnectionButton.ItemClick
        My.Forms.CheckConnection.ShowDialog()
    End Sub
#End Region

#Region "SCHEDULE_RECORDING"


    ''' <summary>
    ''' Opens a new schedule dialog each time and disposes it after it closes.
    ''' </summary>
    Private Sub ShowRecordSchedule()
        Dim tsEdit As New recordSchedule
        tsEdit.ShowDialog()
        tsEdit.Dispose()
    End Sub

    Private Sub OnScheduleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ScheduleMenuItem.Click, SettingsMenuItem.Click
        ShowRecordSchedule()
    End Sub
#End Region

    ''' <summary>
    ''' alloperations shows the preview layout and channelList shows the side panel; any other group
    ''' leaves both as they are.
    ''' </summary>
    Private Sub OnNavGroupChanged(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarGroupEventArgs) Handles NavBar.ActiveGroupChanged
        If e.Group.Name = "alloperations" Then
            Me.GetPreviewLayout().Visible = True
            Me._sidePanel.Visible = False
        ElseIf e.Group.Name = "channelList" Then
            Me.GetPreviewLayout().Visible = False
            Me._sidePanel.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the clicked link's ItemName; unknown names do nothing.
    ''' </summary>
    Private Sub OnNavLinkClicked(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBar.LinkClicked
        If e.Link.ItemName = "searchInICy" Then
            _sidePanel.searchCurStream()
        ElseIf e.Link.ItemName = "schedRecord" Then
            ShowRecordSchedule()
        ElseIf e.Link.ItemName = "updateXMLFile" Then
            AppPaths.LaunchFile(AppConstants.updateURL, AppConstants.updateURL, String.Empty)
        ElseIf e.Link.ItemName = "updateEpg" Then
            _sidePanel.getBands()
        End If
    End Sub

    Private Sub OnShown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown

    End Sub

    ''' <summary>
    ''' Rebuilds the tree after the modal update dialog closes, so any list changes it made are
    ''' shown.
    ''' </summary>
    Private Sub OnUpdateXmlClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles RefreshSourceButton.ItemClick, RefreshSourceStatusButton.ItemClick
        Dim dlg2 As New updateXML
        dlg2.ShowDialog(Me)
        Me.updateSelection()
    End Sub

    Private Sub OnRecordScheduleClick(ByVal sender As Object, ByVal e As EventArgs) Handles RecordPicture.Click, RecordingNavItem.LinkClicked
        ShowRecordSchedule()
    End Sub

    ''' <summary>
    ''' CloseApplication runs first; the tray icon is hidden before End so it does not stay in the
    ''' notification area, and End stops the process at once without raising form closing events.
    ''' </summary>
    Private Sub OnExitClick(ByVal sender As Object, ByVal e As EventArgs) Handles TrayExitMenuItem.Click, ExitButton.ItemClick, CloseButton.ItemClick
        CloseApplication()
        TrayIcon.Visible = False
        End
    End Sub

    Private Sub OnShowWindow(ByVal sender As Object, ByVal e As EventArgs) Handles TrayShowMenuItem.Click
        Me.Visible = True
    End Sub

    Private Sub OnActivated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' A tray click toggles the window between shown and hidden.
    ''' </summary>
    Private Sub OnTrayIconClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrayIcon.MouseClick
        Me.Visible = Not Me.Visible

    End Sub

    Private Sub OnDeactivated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Deactivate

    End Sub

    Private Sub OnPendingActionTick(ByVal sender As Object, ByVal e As EventArgs) Handles PendingActionTimer.Tick
        If Not _hasPendingAction Then Exit Sub
        _hasPendingAction = False
    End Sub


End Class
