Partial Class main
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Friend WithEvents SortColumn As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents RecordProgressBar As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents UploadProgressBar As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents StatusProgressBar As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents InfoTablePanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents NameColumn As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents StatusPicture As System.Windows.Forms.PictureBox
    Friend WithEvents RecordPicture As System.Windows.Forms.PictureBox
    Friend WithEvents StopPicture As System.Windows.Forms.PictureBox
    Friend WithEvents StartMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonsTablePanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents AutoScrollCheck As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IconImageList As System.Windows.Forms.ImageList
    Friend WithEvents LookAndFeel As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents AddStreamButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RemoveStreamButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraySeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents TrayMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TrayShowMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrayMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TrayHideMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StreamNavItem As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents RecordingNavItem As DevExpress.XtraNavBar.NavBarItem

#Region "accessors"
    Public Overridable ReadOnly Property myPlayer() As playerLib.control
        Get
            Return w_myPlayer
        End Get
    End Property

#End Region
#Region "my functions"
    ''' <summary>
    ''' True when any recorder is recording or has stateConversion equal to 1. A missing collection
    ''' counts as none, and running past the loop returns the Boolean default of False.
    ''' </summary>
    Private Function HasActiveRecording() As Boolean
        If AppConstants.Recorders Is Nothing Then
            Return False
        End If
        Dim i As Integer
        For i = 0 To AppConstants.Recorders.Count - 1
            ' Or evaluates both casts on every item, so each entry must be a recordUnit or the
            ' cast throws.
            If CType(AppConstants.Recorders(i), recordUnit).recording Or CType(AppConstants.Recorders(i), recordUnit).stateConversion = 1 Then
                Return True
            End If
        Next
    End Function

    Private Sub OnFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
    End Sub

    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        If AppConstants.CloseToTray Then
            Dim result As Long = MsgBox(StringTable.GetString(1064332539), MsgBoxStyle.YesNo)
            If result = MsgBoxResult.No Then
                CloseApplication()
            Else
                ' Cancelling the close keeps the form and process alive; hiding leaves the app
                ' reachable only through the tray.
                e.Cancel = True
                Me.Visible = False
            End If
        Else
            CloseApplication()
        End If
    End Sub

    Private Sub CloseApplication()
        If myPlayer IsNot Nothing Then
            myPlayer.closeMovie()
        End If
        _sidePanel.StopRecordings()
        Application.DoEvents()
        ' Pumps messages until no recorder is busy, so the window stays responsive while
        ' recordings wind down. If a recorder never leaves that state, closing never finishes.
        While HasActiveRecording()
            Application.DoEvents()
        End While
        ' The list and settings are written only after every recording has stopped.
        SaveStreamList()
        AppConstants.SaveSettings()
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Paths and settings must exist before the stream file is validated and loaded.
        AppPaths.Initialize()
        AppConstants.LoadSettings()
        ValidateStreamFile()
        ' DefaultState must be created before LoadStreamList, which clears and fills its list.
        AppConstants.DefaultState = New streamList()
        LoadStreamList()
        _streamView = New StreamListView()
        ListPanel.Controls.Add(_streamView)
        _streamView.Dock = System.Windows.Forms.DockStyle.Fill
        _streamView.Visible = False
        If _streamView IsNot Nothing Then
            _streamView.LoadItems()
        End If
        _sidePanel = New SidePanel()
        MainSplitContainer.Panel2.Controls.Add(_sidePanel)
        _sidePanel.Dock = System.Windows.Forms.DockStyle.Fill
        _sidePanel.Visible = False
        Dim countryName As String
        Dim countries As System.Collections.Specialized.StringCollection
        Dim cultures As System.Globalization.CultureInfo() = System.Globalization.CultureInfo.GetCultures(System.Globalization.CultureTypes.SpecificCultures)
        countries = New System.Collections.Specialized.StringCollection()
        CountryComboBox.Items.Clear()
        CountryComboBox.Items.Add(StringTable.GetString(1064332663))
        CountryComboBox.Items.Add(StringTable.GetString(1064333779))
        CountryComboBox.Items.Add(StringTable.GetString(1064333785))
        Dim lastVersion As String
        Dim culture As System.Globalization.CultureInfo
        Dim result As Long
        ' Several specific cultures share one region, such as en-US and es-US. The
        ' StringCollection keeps each English region name only once.
        For Each culture In cultures
            countryName = New System.Globalization.RegionInfo(culture.Name).EnglishName
            If Not countries.Contains(countryName) Then
                countries.Add(countryName)
                CountryComboBox.Items.Add(countryName)
            End If
        Next
        CountryComboBox.Sorted = True
        CountryComboBox.Text = StringTable.GetString(1064332663)
        _pendingAction = Command()
        lastVersion = AppPaths.ReadSetting(StringTable.GetString(1064332667), StringTable.GetString(1064332616), String.Empty)
        ' The stored value is overwritten before the launch, so the file opens once per change of
        ' that value, not on every start.
        If lastVersion <> StringTable.GetString(1064332636) Then
            AppPaths.WriteSetting(StringTable.GetString(1064332667), StringTable.GetString(1064332616), StringTable.GetString(1064332636))
            result = AppPaths.LaunchFile(StringTable.GetString(1064332579), String.Empty, String.Empty)
        End If
        ApplySettings()
        CheckForUpdates()
    End Sub

    Private Sub CheckForUpdates()
        Dim doc As New System.Xml.XmlDocument()
        ' No resolver means external DTDs and entities are not fetched while parsing.
        doc.XmlResolver = Nothing
        Try
            ' Any failure, whether load, missing element or non-numeric version, is swallowed and
            ' the check simply does nothing.
            doc.Load(StringTable.GetString(1064332773))
            Dim count As Integer = doc.GetElementsByTagName(StringTable.GetString(1064332709)).Count
            Dim version As Integer = CInt(doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064332726))(0).InnerText)
            ' Any difference opens the dialog, whether the remote number is higher or lower.
            If AppConstants.StreamListVersion <> version Then
                Dim updateForm As New updateXML()
                updateForm.ShowDialog()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OnCaptionRefresh(ByVal sender As Object, ByVal e As System.EventArgs)
        If myPlayer IsNot Nothing Then
            myPlayer.toggleEvents()
        End If
        If StatusMessageItem.Caption <> _statusMessage Then
            StatusTextItem.Caption = _statusMessage
            StatusMessageItem.Refresh()
        End If
    End Sub

    Private Sub UpdateStatusImage(ByVal playing As Boolean)
        If playing Then
            StatusPicture.Image = New System.Drawing.Bitmap(ImageResources.StopIcon())
        Else
            StatusPicture.Image = New System.Drawing.Bitmap(ImageResources.PlayIcon())
        End If
    End Sub

    Private Sub OnStreamItemClick()
        modifyStatus(StringTable.GetString(1064332728))
        ShowThumbnail(AppConstants.DefaultState.getStreamFromUID(CStr(selectedNode(2))), StringTable.GetString(1064329830), System.Drawing.Color.Red)
        _skipFocusUpdate = False
        _playerActive = True
        UpdateStatusImage(True)
        If StreamTree.Selection.Count > 0 Then
            selectedNode = StreamTree.Selection(0)
        End If
    End Sub

    Private Sub UpdateCounters(ByVal elapsed As Integer, ByVal remaining As Integer)
        _playerActive = True
        ElapsedLabel.Text = ApplicationHelpers.FormatDuration(elapsed)
        ' A zero or negative remaining time shows fixed text instead of a countdown.
        If remaining > 0 Then
            RemainingLabel.Text = StringTable.GetString(1064329852) & ApplicationHelpers.FormatDuration(remaining)
        Else
            RemainingLabel.Text = StringTable.GetString(1064333057)
        End If
    End Sub

    Private Sub ResizeOnLayout(ByVal sender As Object, ByVal e As System.EventArgs)
        If myPlayer IsNot Nothing Then
            myPlayer.resizeScreen()
        End If
    End Sub

    Private Sub ResizeOnShown(ByVal sender As Object, ByVal e As System.EventArgs)
        If myPlayer IsNot Nothing Then
            myPlayer.resizeScreen()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other resize handlers, this one discards exceptions from resizeScreen.
    ''' </summary>
    Private Sub ResizeScreenSafe(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If myPlayer IsNot Nothing Then
                myPlayer.resizeScreen()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LoadStreamList()
        ' Both the data list and the tree are emptied first, so reloading does not duplicate
        ' items.
        AppConstants.DefaultState.list.Clear()
        StreamTree.ClearNodes()
        Try
            Dim count, index As Integer
            Dim doc As New System.Xml.XmlDocument()
            doc.XmlResolver = Nothing
            doc.Load(AppConstants.StreamListFile)
            ' Each field is taken by the same index from a document-wide list of its tag. Every
            ' item must therefore carry every field, in the same order, or fields pair with the
            ' wrong item or the access throws.
            count = doc.GetElementsByTagName(StringTable.GetString(1064332709)).Count
            index = 0
            StreamTree.BeginUnboundLoad()
            ' A missing or non-numeric version element aborts the whole load before any item is
            ' added.
            AppConstants.StreamListVersion = CInt(doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064332726))(0).InnerText)
            While index < count
                Dim homepage As String
                Dim favorite As Boolean
                Dim logo, description, genre, country, language, url, streamFormat As String
                Dim streamName As String = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329805))(index).InnerText
                description = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329809))(index).InnerText
                url = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329760))(index).InnerText
                genre = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329781))(index).InnerText
                country = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329784))(index).InnerText
                language = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329738))(index).InnerText
                Dim uid As String
                Dim bitrate As String = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329757))(index).InnerText
                streamFormat = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329952))(index).InnerText
                homepage = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329973))(index).InnerText
                logo = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329923))(index).InnerText
                ' CBool accepts True/False or numeric text; anything else throws and stops loading
                ' the remaining items.
                favorite = CBool(doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329939))(index).InnerText)
                uid = String.Empty
                ' The uid field is optional. A missing or empty one gets a fresh GUID, which
                ' changes on every load until the list is saved.
                Try
                    uid = doc.DocumentElement.GetElementsByTagName(StringTable.GetString(1064329890))(index).InnerText
                Catch uidEx As Exception
                    uid = Guid.NewGuid().ToString()
                End Try
                If uid.Length = 0 Then
                    uid = Guid.NewGuid().ToString()
                End If
                ' The tree and DefaultState receive identical arguments and must stay in step.
                addItemProc(streamName, url, genre, country, language, description, bitrate, streamFormat, homepage, logo, uid, favorite)
                AppConstants.DefaultState.add(streamName, url, genre, country, language, description, bitrate, streamFormat, homepage, logo, uid, favorite)
                index += 1
            End While
        Catch ex As Exception
            ' Items read before the failure stay in the tree and the list.
            MsgBox(ex.ToString(), MsgBoxStyle.OkOnly)
        End Try
        ' Outside the Try, so the tree leaves unbound-load mode even after a parse error.
        StreamTree.EndUnboundLoad()
    End Sub

#End Region

End Class
