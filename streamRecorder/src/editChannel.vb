''' <summary>
''' Edits every field of one stream. editthisStream(Nothing) prepares a new stream; OK adds it
''' to AppConstants.DefaultState and main's tree, or writes the edited fields back and refreshes
''' the tree.
''' </summary>
Public Class editChannel
    ''' <summary>
    ''' Nothing while a new stream is being added. Otherwise it is the stream object in DefaultState
    ''' that OK changes in place.
    ''' </summary>
    Private editedStream As stream

    Public Sub editthisStream(ByVal s As stream)
        ' The argument is kept before s is replaced, so Nothing still marks add mode while the
        ' boxes are filled from a blank stream.
        editedStream = s
        If s Is Nothing Then s = New stream
        Me.TitleBox.Text = s.title
        Me.SwfUrlBox.Text = s.swfURL
        Me.LinkBox.Text = s.link
        Me.PageUrlBox.Text = s.pageURL
        Me.PlayPathBox.Text = s.playPath
        Me.LanguageBox.Text = s.language
        Me.XtraBox.Text = s.xtra
        Me.SwfVfyBox.Text = s.swfVfy
        Me.DescriptionBox.Text = s.description
        Me.ImgUrlBox.Text = s.imgURL
        Me.UidBox.Text = s.uid
        Me.FavoriteCheckBox.Checked = s.favorite
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        If editedStream Is Nothing Then
            ' An empty uid gets a new GUID from streamList.add.
            AppConstants.DefaultState.add(TitleBox.Text, SwfUrlBox.Text, LinkBox.Text, PageUrlBox.Text, PlayPathBox.Text, LanguageBox.Text, XtraBox.Text, SwfVfyBox.Text, DescriptionBox.Text, ImgUrlBox.Text, UidBox.Text, FavoriteCheckBox.Checked)
            ' add appends, so the last list item is the new stream. Reading it back gives the uid
            ' that add assigned.
            Dim x As stream = CType(AppConstants.DefaultState.list.Item(AppConstants.DefaultState.list.Count - 1), stream)
            My.Forms.main.addItemProc(x.title, x.swfURL, x.link, x.pageURL, x.playPath, x.language, x.xtra, x.swfVfy, x.description, x.imgURL, x.uid, x.favorite)
        Else
            editedStream.title = TitleBox.Text
            editedStream.swfURL = SwfUrlBox.Text
            editedStream.link = LinkBox.Text
            editedStream.pageURL = PageUrlBox.Text
            editedStream.playPath = PlayPathBox.Text
            editedStream.language = LanguageBox.Text
            editedStream.xtra = XtraBox.Text
            editedStream.swfVfy = SwfVfyBox.Text
            editedStream.description = DescriptionBox.Text
            editedStream.imgURL = ImgUrlBox.Text
            ' The uid is the key that the tree's third column and the cached cover file names use.
            ' Changing it leaves the covers under the old uid unused.
            editedStream.uid = UidBox.Text
            editedStream.favorite = FavoriteCheckBox.Checked
            ' Rebuilds the tree from DefaultState, so the new title, language and favorite show
            ' and the filters apply again.
            My.Forms.main.updateSelection()
        End If
        ' DialogResult is set before Close so that ShowDialog returns OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
