' Reads a downloaded stream library from tmpLibrary.xml, shows it in a tree list, and on
' confirmation writes it back as the application's library file. The Load handler fills
' ChannelTreeList and myStreamListUpdate in the same order, and it puts the library version and
' date into labels. saveLibrary later reads only that list and those two labels, so the labels
' carry state from load to save. UpdateButton_Click saves first, and only then publishes the
' version and list to AppConstants. It then either closes the form or hands the list to a
' SlideshowControl, whose Completed event closes the form.
Imports System.Xml
Imports DevExpress.XtraTreeList.Nodes
Public Class updateXML
    'Variable public module
    Public myStreamListUpdate As streamList

    '#################################################################################################################################################################
    '######################################################### NEW LIST ITEM MANAGEMENT ##############################################################################
    '#################################################################################################################################################################
    Public Sub addItemProc(ByVal mytitle As String, ByVal mySWFURL As String, ByVal myLink As String, ByVal myPageURL As String, ByVal myplaypath As String, ByVal myLang As String,
                           ByVal myXtra As String, ByVal SwfVfy As String, ByVal description As String, ByVal imgURL As String, ByVal uid As String, ByVal inFav As Boolean)

        'add the item to the list
        Dim NewNode As TreeListNode
        ' The node values are given in the order title, language, uid, and the Nothing parent
        ' makes each node a root node.
        NewNode = ChannelTreeList.AppendNode(New Object() {mytitle, myLang, uid}, Nothing)
        ' Image index 0 marks favorites and 1 the rest; setting SelectImageIndex too keeps the
        ' icon the same when the node is selected.
        If inFav = True Then
            NewNode.ImageIndex = 0
            NewNode.SelectImageIndex = 0
        Else
            NewNode.ImageIndex = 1
            NewNode.SelectImageIndex = 1

        End If

    End Sub


    Private Sub updateXML_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myXmlUpdate As XmlDocument
        Dim indexListNodeUpdate As Integer
        Dim NumberNodeUpdate As Integer
        Dim mytitle As String
        Dim mySWFVFY As String
        Dim myPageURL As String
        Dim myplaypath As String
        Dim mySWFURL As String
        Dim myLink As String
        Dim myLang As String
        Dim myXtra As String
        Dim description As String
        Dim imgURL As String
        Dim favbool As Boolean
        Dim verLib As Integer
        Dim dateLib As String

        myXmlUpdate = New XmlDocument
        ' With no resolver, Load does not fetch external DTDs or entities that the downloaded file
        ' might reference.
        myXmlUpdate.XmlResolver = Nothing

        ' Any missing element or unparseable value throws. The Catch below shows the error and
        ' turns Update off, so a half-read library never replaces the list.
        Try


            ' A relative path, so it is resolved against the process's current directory.
            myXmlUpdate.Load("tmpLibrary.xml")

            'We take the number of stream in the xml file
            NumberNodeUpdate = myXmlUpdate.GetElementsByTagName("stream").Count
            ' The version text must convert to an Integer; for example "12" gives 12, while "1.2b"
            ' makes CInt throw.
            verLib = CInt(myXmlUpdate.DocumentElement.GetElementsByTagName("version")(0).InnerText)
            dateLib = myXmlUpdate.DocumentElement.GetElementsByTagName("date")(0).InnerText
            myStreamListUpdate = New streamList
            VersionLabel.Text = verLib.ToString
            DateLabel.Text = dateLib
            ' Counts every <stream> element anywhere in the document; the loop below runs exactly
            ' that many times.
            ChannelCountLabel.Text = NumberNodeUpdate.ToString & " Library"

            'we add the items to the stream list object and to the tree list
            indexListNodeUpdate = 0
            ' Node additions are batched between BeginUnboundLoad and EndUnboundLoad so the tree
            ' does not redraw after each append.
            ChannelTreeList.BeginUnboundLoad()
            ' Index i takes the i-th occurrence of each tag across the whole document, not within
            ' the i-th <stream>. This pairing is right only when every stream holds each tag
            ' exactly once. For example, if the second stream lacks <xtra>, stream 2 receives
            ' stream 3's xtra, and the last index finds no element and throws.
            While (indexListNodeUpdate < NumberNodeUpdate)
                mytitle = myXmlUpdate.DocumentElement.GetElementsByTagName("title")(indexListNodeUpdate).InnerText
                myLang = myXmlUpdate.DocumentElement.GetElementsByTagName("language")(indexListNodeUpdate).InnerText
                mySWFURL = myXmlUpdate.DocumentElement.GetElementsByTagName("swfURL")(indexListNodeUpdate).InnerText
                myLink = myXmlUpdate.DocumentElement.GetElementsByTagName("link")(indexListNodeUpdate).InnerText
                myPageURL = myXmlUpdate.DocumentElement.GetElementsByTagName("pageURL")(indexListNodeUpdate).InnerText
                myplaypath = myXmlUpdate.DocumentElement.GetElementsByTagName("playPath")(indexListNodeUpdate).InnerText
                myXtra = myXmlUpdate.DocumentElement.GetElementsByTagName("xtra")(indexListNodeUpdate).InnerText
                mySWFVFY = myXmlUpdate.DocumentElement.GetElementsByTagName("swfVfy")(indexListNodeUpdate).InnerText
                description = myXmlUpdate.DocumentElement.GetElementsByTagName("description")(indexListNodeUpdate).InnerText
                imgURL = myXmlUpdate.DocumentElement.GetElementsByTagName("imgURL")(indexListNodeUpdate).InnerText
                ' CBool accepts "True" or "False" in any case, or numeric text such as "0";
                ' saveLibrary writes CStr of a Boolean, which is "True" or "False", so the value
                ' reads back unchanged.
                favbool = CBool(myXmlUpdate.DocumentElement.GetElementsByTagName("favorite")(indexListNodeUpdate).InnerText)

                'this was a little patch for backward compatibility 
                Dim uidManagement As String = String.Empty
                ' When there is no i-th <uid>, the indexer returns Nothing and reading InnerText
                ' throws, so the item gets a fresh GUID instead of failing the whole load.
                Try
                    uidManagement = myXmlUpdate.DocumentElement.GetElementsByTagName("uid")(indexListNodeUpdate).InnerText
                Catch ex As Exception
                    uidManagement = Guid.NewGuid.ToString
                End Try
                ' An empty <uid/> also gets a new GUID, so every item ends up with a non-empty
                ' uid.
                If uidManagement.Length = 0 Then
                    uidManagement = Guid.NewGuid.ToString
                End If
                'end of patch on uid
                addItemProc(mytitle, mySWFURL, myLink, myPageURL, myplaypath, myLang, myXtra, mySWFVFY, description, imgURL, uidManagement, favbool)
                ' The same arguments in the same order go to both targets, so tree node i and list
                ' entry i describe the same stream.
                myStreamListUpdate.add(mytitle, mySWFURL, myLink, myPageURL, myplaypath, myLang, myXtra, mySWFVFY, description, imgURL, uidManagement, favbool)
                indexListNodeUpdate = indexListNodeUpdate + 1
            End While

            ChannelTreeList.EndUnboundLoad()

        Catch ex As Exception
            ' Turning off the button keeps UpdateButton_Click, and with it saveLibrary, from
            ' running on a list that was only partly read.
            UpdateButton.Enabled = False
            MsgBox(ex.Message.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Builds the whole document in memory, then saves it, returning True only after Save
    ''' completes. The element names match the ones updateXML_Load reads, so a saved file can go
    ''' through the same loading loop.
    ''' </summary>
    Private Function saveLibrary() As Boolean
        Dim xmlDoc As XmlDocument
        Dim xmlRoot As XmlElement


        xmlDoc = New XmlDocument
        Dim streamListElt As XmlElement = xmlDoc.CreateElement("data")
        Dim versionElt As XmlElement
        Dim dateElt As XmlElement

        Dim streamElt As XmlElement
        Dim channelElt As XmlElement, playPathElt As XmlElement, pageURLElt As XmlElement, swfURLElt As XmlElement, linkElt As XmlElement, languageElt As XmlElement, xtraElt As XmlElement, descriptionElt As XmlElement, imgURLElt As XmlElement
        Dim favElt As XmlElement, uidElt As XmlElement
        Dim myIndex As Integer
        Dim swfVfy As XmlElement
        Try


            versionElt = xmlDoc.CreateElement("version")
            ' Version and date are taken from the labels filled during Load rather than from local
            ' variables, which do not outlive Load.
            versionElt.InnerText = VersionLabel.Text
            streamListElt.AppendChild(versionElt)

            dateElt = xmlDoc.CreateElement("date")
            dateElt.InnerText = DateLabel.Text
            streamListElt.AppendChild(dateElt)

            ' With an empty list, the loop does not run and the file holds only <version> and
            ' <date>.
            For myIndex = 0 To myStreamListUpdate.list.Count - 1
                streamElt = xmlDoc.CreateElement("stream")

                channelElt = xmlDoc.CreateElement("title")
                channelElt.InnerText = CType(myStreamListUpdate.list.Item(myIndex), stream).title
                streamElt.AppendChild(channelElt)

                swfVfy = xmlDoc.CreateElement("swfVfy")
                swfVfy.InnerText = CType(myStreamListUpdate.list.Item(myIndex), stream).swfVfy
                streamElt.AppendChild(swfVfy)

                swfURLElt = xmlDoc.CreateElement("swfURL")
                swfURLElt.InnerText = CType(myStreamListUpdate.list.Item(myIndex), stream).swfURL
                streamElt.AppendChild(swfURLElt)

                linkElt = xmlDoc.CreateElement("link")
                linkElt.InnerText = CType(myStreamListUpdate.list.Item(myIndex), stream).link
                streamElt.AppendChild(linkElt)

                pageURLElt = xmlDoc.CreateElement("pageURL")
                pageURLElt.InnerText = CType(myStreamListUpdate.list.Item(myIndex), stream).pageURL
                streamElt.AppendChild(pageURLElt)

                playPathElt = xmlDoc.CreateElement("playPath")
                playPathElt.InnerText = CType(myStreamListUpdate.list.Item(myIndex), stream).playPath
                streamElt.AppendChild(playPathElt)

                languageElt = xmlDoc.CreateElement("language")
                languageElt.InnerText = CType(myStreamListUpdate.list.Item(myIndex), stream).language
                streamElt.AppendChild(languageElt)

                xtraElt = xmlDoc.CreateElement("xtra")
                xtraElt.InnerText = CType(myStreamListUpdate.list.Item(myIndex), stream).xtra
                streamElt.AppendChild(xtraElt)

                descriptionElt = xmlDoc.CreateElement("description")
                descriptionElt.InnerText = CType(myStreamListUpdate.list.Item(myIndex), stream).description
                streamElt.AppendChild(descriptionElt)

                imgURLElt = xmlDoc.CreateElement("imgURL")
                imgURLElt.InnerText = CType(myStreamListUpdate.list.Item(myIndex), stream).imgURL
                streamElt.AppendChild(imgURLElt)

                uidElt = xmlDoc.CreateElement("uid")
                uidElt.InnerText = CType(myStreamListUpdate.list.Item(myIndex), stream).uid
                streamElt.AppendChild(uidElt)

                favElt = xmlDoc.CreateElement("favorite")
                ' CStr turns the Boolean into "True" or "False".
                favElt.InnerText = CStr(CType(myStreamListUpdate.list.Item(myIndex), stream).favorite)
                streamElt.AppendChild(favElt)

                streamListElt.AppendChild(streamElt)

            Next
            ' The root <data> element is attached only after all of its children have been built.
            xmlDoc.AppendChild(streamListElt)

            ' Writes to AppConstants.libraryFile, replacing any existing file at that path.
            xmlDoc.Save(AppConstants.libraryFile)
            Return True

        Catch ex As Exception
            ' Save errors are shown in a message box; UpdateButton_Click then stops.
            MsgBox(ex.Message.ToString())
            Return False
        End Try

    End Function

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub UpdateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateButton.Click

        ' Stopping here when the save fails leaves AppConstants unchanged.
        If Not saveLibrary() Then Exit Sub
        ' Val reads the leading number of the label text, which was set from verLib.ToString, so
        ' it yields the same integer that was loaded.
        AppConstants.StreamListVersion = CInt(Val(VersionLabel.Text))

        AppConstants.DefaultState = myStreamListUpdate

        Dim answer As Long

        ' MsgBox returns a MsgBoxResult, which is compared with vbYes below.
        answer = MsgBox("The channels list has been updated; do you want to enjoy the modification straight now ?", MsgBoxStyle.YesNo)

        If answer = vbYes Then
            MainRibbon.ApplicationCaption = "Update in progress..."
            ' ChannelPanel is hidden so that the new control, docked to fill the form, takes its
            ' place.
            ChannelPanel.Visible = False
            thumbsgeneratorPanCtl = New SlideshowControl

            Me.Controls.Add(thumbsgeneratorPanCtl)
            thumbsgeneratorPanCtl.Dock = DockStyle.Fill
            thumbsgeneratorPanCtl.Visible = True

            If Not thumbsgeneratorPanCtl Is Nothing Then
                ' Downloads are driven from the same list that was just saved; the form stays open
                ' until the Completed event fires.
                thumbsgeneratorPanCtl.StartDownload(myStreamListUpdate, True)
            End If


        Else
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Ends the Yes path of UpdateButton_Click once the slideshow control reports completion.
    ''' </summary>
    Private Sub thumbsgeneratorPanCtl_Completed() Handles thumbsgeneratorPanCtl.Completed
        Me.Close()
    End Sub
    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on thumbsgeneratorPanCtl_Completed can bind
    ''' to the instance created in UpdateButton_Click.
    ''' </summary>
    Private WithEvents thumbsgeneratorPanCtl As SlideshowControl
    Private Sub ChannelPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ChannelPanel.Paint

    End Sub
End Class
