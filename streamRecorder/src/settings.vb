' Shows application settings loaded from AppConstants and writes them back in two ways. The output
' folder and auto-start flag are written as soon as their controls change, and the output folder
' is also saved through AppPaths.WriteSetting. The player checkbox and player location are copied
' only when OK is clicked, and AppConstants.SaveSettings is then called. The form can also delete
' every file in cover_directory and then open a thumbsgenerator dialog. It can export
' AppConstants.DefaultState.list to an XML file with one channel element per stream.
Imports System.Xml

Public Class settings
    ''' <summary>
    ''' Closes without copying anything from the form into AppConstants. The output folder and
    ''' auto-start flag may already have been changed by their own handlers.
    ''' </summary>
    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' While the checkbox is checked, the location box and browse button are disabled. When
    ''' settings_Load assigns a value that differs from the current one, this handler runs, so the
    ''' controls match the loaded flag.
    ''' </summary>
    Private Sub PlayerCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlayerCheckBox.CheckedChanged
        Me.PlayerLocationTextBox.Enabled = Not PlayerCheckBox.Checked
        Me.BrowsePlayerButton.Enabled = Not PlayerCheckBox.Checked
    End Sub
    Private Sub settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.PlayerCheckBox.Checked = AppConstants.info_VLC_only
        Me.PlayerLocationTextBox.Text = AppConstants.PlayerLocation
        Me.OutputPathTextBox.Text = AppConstants.OutputFolder
        ' This raises AutoStartCheckBox_CheckedChanged, which writes the same value back to
        ' AppConstants.
        Me.AutoStartCheckBox.Checked = AppConstants.AutoStart

    End Sub

    ''' <summary>
    ''' Only the player checkbox and location are copied here, before SaveSettings is called.
    ''' Nothing here reads OutputPathTextBox, because the output folder was already stored by
    ''' BrowseOutputButton_Click.
    ''' </summary>
    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click
        AppConstants.info_VLC_only = Me.PlayerCheckBox.Checked
        AppConstants.PlayerLocation = Me.PlayerLocationTextBox.Text

        AppConstants.SaveSettings()

        Me.Close()
    End Sub

    Private Sub ClearThumbsButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearThumbsButton.Click
        Dim f As String
        Try
            ' The button stays disabled through the deletions and the modal thumbsgenerator
            ' dialog. It is enabled again only after that dialog closes.
            Me.ClearThumbsButton.Enabled = False

            For Each f In My.Computer.FileSystem.GetFiles(AppConstants.cover_directory)
                ' Each delete has its own Try, so a file that cannot be deleted is skipped and the
                ' loop continues. The outer Try covers GetFiles failing, for example on a missing
                ' directory. In both cases the thumbsgenerator dialog still opens.
                Try
                    IO.File.Delete(f)
                Catch ex As Exception

                End Try

            Next
        Catch ex As Exception

        End Try
        Dim u As New thumbsgenerator
        u.ShowDialog()
        u = Nothing
        Me.ClearThumbsButton.Enabled = True
    End Sub

    Private Sub BrowseOutputButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseOutputButton.Click
        Try
            FolderDialog.ShowDialog()
            ' The dialog result is not checked, so any non-empty SelectedPath is applied. The path
            ' goes to AppConstants and the settings store before the text box, which only displays
            ' it.
            If FolderDialog.SelectedPath <> String.Empty Then
                AppConstants.OutputFolder = FolderDialog.SelectedPath
                ApplicationHelpers.EnsureTrailingSeparator(AppConstants.OutputFolder)
                AppPaths.WriteSetting("settings", "outputFolder", AppConstants.OutputFolder)
                Me.OutputPathTextBox.Text = AppConstants.OutputFolder
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BrowsePlayerButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowsePlayerButton.Click
        OpenDialog.Filter = "Player (*.*)|*.*"
        If OpenDialog.ShowDialog() = DialogResult.OK Then
            ' The chosen file goes only into the text box. It reaches AppConstants.PlayerLocation
            ' when OK is clicked.
            PlayerLocationTextBox.Text = OpenDialog.FileNames(0)
        End If
    End Sub

    Private Sub AutoStartCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoStartCheckBox.CheckedChanged
        ' The value goes straight into AppConstants, so later closing the form with Cancel does
        ' not undo it.
        AppConstants.AutoStart = Me.AutoStartCheckBox.Checked
    End Sub

    Private Sub ExportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportButton.Click
        Try
            SaveDialog.Filter = "Xml fille (*.xml)|*.xml"
            ' Cancelling the save dialog exits before any document is built.
            If SaveDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim f As String = SaveDialog.FileNames(0)

            ' The root element is channels and holds a version element, an empty copy element,
            ' then one channel per list entry. For a list of two streams, the root has four
            ' children, and each channel has twelve. The element names, including langue and xtra,
            ' set the file format.
            Dim doc As New System.Xml.XmlDocument

            Dim xRoot As XmlElement = doc.CreateElement("channels")


            Dim xHeader As XmlElement = doc.CreateElement("version")

            xHeader.InnerText = AppConstants.StreamListVersion
            xRoot.AppendChild(xHeader)

            xHeader = doc.CreateElement("copy")

            xHeader.InnerText = ""
            xRoot.AppendChild(xHeader)
            ' Each item is cast to stream. A non-stream item throws InvalidCastException, which
            ' the Catch below reports in a message box. No file is written in that case, because
            ' doc.Save comes last.
            For i2 As Integer = 0 To AppConstants.DefaultState.list.Count - 1
                Dim xEntry As XmlElement = doc.CreateElement("channel")

                Dim xName As XmlElement = doc.CreateElement("name")
                xName.InnerText = DirectCast(AppConstants.DefaultState.list.Item(i2), stream).title
                xEntry.AppendChild(xName)

                Dim xSwfVfy As XmlElement = doc.CreateElement("swfVfy")
                xSwfVfy.InnerText = DirectCast(AppConstants.DefaultState.list.Item(i2), stream).swfVfy
                xEntry.AppendChild(xSwfVfy)

                Dim xSwfUrl As XmlElement = doc.CreateElement("swfUrl")
                xSwfUrl.InnerText = DirectCast(AppConstants.DefaultState.list.Item(i2), stream).swfURL
                xEntry.AppendChild(xSwfUrl)

                Dim xLink As XmlElement = doc.CreateElement("link")
                xLink.InnerText = DirectCast(AppConstants.DefaultState.list.Item(i2), stream).link
                xEntry.AppendChild(xLink)

                Dim xPageUrl As XmlElement = doc.CreateElement("pageURL")
                xPageUrl.InnerText = DirectCast(AppConstants.DefaultState.list.Item(i2), stream).pageURL
                xEntry.AppendChild(xPageUrl)

                Dim xplayp As XmlElement = doc.CreateElement("playpath")
                xplayp.InnerText = DirectCast(AppConstants.DefaultState.list.Item(i2), stream).playPath
                xEntry.AppendChild(xplayp)

                Dim xlang As XmlElement = doc.CreateElement("langue")
                xlang.InnerText = DirectCast(AppConstants.DefaultState.list.Item(i2), stream).language
                xEntry.AppendChild(xlang)

                Dim xextra As XmlElement = doc.CreateElement("xtra")
                xextra.InnerText = DirectCast(AppConstants.DefaultState.list.Item(i2), stream).xtra
                xEntry.AppendChild(xextra)

                Dim xDescription As XmlElement = doc.CreateElement("description")
                xDescription.InnerText = DirectCast(AppConstants.DefaultState.list.Item(i2), stream).description
                xEntry.AppendChild(xDescription)

                Dim xImgUrl As XmlElement = doc.CreateElement("imgUrl")
                xImgUrl.InnerText = DirectCast(AppConstants.DefaultState.list.Item(i2), stream).imgURL
                xEntry.AppendChild(xImgUrl)

                Dim xuid As XmlElement = doc.CreateElement("uid")
                xuid.InnerText = DirectCast(AppConstants.DefaultState.list.Item(i2), stream).uid
                xEntry.AppendChild(xuid)

                Dim xfav As XmlElement = doc.CreateElement("favorite")
                xfav.InnerText = DirectCast(AppConstants.DefaultState.list.Item(i2), stream).favorite
                xEntry.AppendChild(xfav)

                xRoot.AppendChild(xEntry)

            Next
            ' The root is attached only after every channel has been added. An empty list still
            ' saves a file holding version and copy. XmlDocument.Save replaces any existing file
            ' at the chosen path.
            doc.AppendChild(xRoot)
            doc.Save(f)

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

End Class
