' Builds a dialog for scheduling a recording of one channel, either starting now or at a chosen
' later date and time, and for choosing a conversion preset. On load it fills the channel list
' from AppConstants.DefaultState.list and fills the owner-drawn format list from idealFormatInfo
' and ImageList3, which are filled in step so that index i of one matches index i of the other.
' Drawing and selecting formats both work through the shared ConversionPresets state, so each
' handler that applies a preset for display puts back the preset named in ComboFormat.Text
' afterwards. Clicking the settings button widens the form to show an EncoderSettingsControl, and
' its Saved and Changed events collapse the form or redraw the list.
Imports DevExpress.XtraBars

Public Class recordSchedule
    Private WithEvents videoSettingsCtl As EncoderSettingsControl
    ''' <summary>
    ''' Maps each format index 0 to 18 to its description text, which is used as the combo item text
    ''' and as the bold title drawn for each row.
    ''' </summary>
    Private idealFormatInfo As Hashtable = New Hashtable

    Public Sub New()
        InitializeComponent()
        AddHandler SimpleButton1.Click, AddressOf SimpleButton1_Click
    End Sub

    ''' <summary>
    ''' Records the chosen channel under the title, now for nowMinute minutes or at the later date,
    ''' hour and minute for laterDuration minutes. The conversion takes the preset selected in
    ''' ConversionPresets. A later time in the past keeps the dialog open after its warning.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' With no channel chosen the click does nothing; a failed date check has already shown its
        ' own warning.
        If comboChannel.SelectedIndex < 0 OrElse Not ValidateLaterDateAndTime() Then Exit Sub
        Dim unit As New recordUnit
        ' comboChannel lists the channels in the order of DefaultState.list.
        unit.channel = CType(AppConstants.DefaultState.list(comboChannel.SelectedIndex), stream)
        unit.title = txtTitle.Text
        If radioNow.Checked Then
            unit.startTime = Now
            unit.duration = CInt(nowMinute.Value)
        Else
            ' The date comes from DateEdit1 but the hour and minute come from the spin boxes, and
            ' seconds are always zero.
            unit.startTime = New DateTime(DateEdit1.DateTime.Year, DateEdit1.DateTime.Month, DateEdit1.DateTime.Day, CInt(spinHour.Value), CInt(spinMinute.Value), 0)
            unit.duration = CInt(laterDuration.Value)
        End If
        ' The unit is registered in AppConstants.Recorders before start is called, so it is
        ' already listed while it runs.
        AppConstants.Recorders.Add(unit)
        unit.start()
        Me.Close()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler covers both modes: each control is enabled for "now" and disabled for "later",
    ''' or the reverse, according to radioNow.Checked.
    ''' </summary>
    Private Sub radioNow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioNow.CheckedChanged
        Label3.Enabled = radioNow.Checked
        nowMinute.Enabled = radioNow.Checked
        Label5.Enabled = radioNow.Checked
        DateEdit1.Enabled = Not radioNow.Checked
        Label4.Enabled = Not radioNow.Checked
        laterDuration.Enabled = Not radioNow.Checked
        Label6.Enabled = Not radioNow.Checked
        Label8.Enabled = Not radioNow.Checked
        spinHour.Enabled = Not radioNow.Checked
        Label7.Enabled = Not radioNow.Checked
        spinMinute.Enabled = Not radioNow.Checked
    End Sub

    Private Sub recordSchedule_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        spinHour.Value = Now.Hour
        spinMinute.Value = Now.Minute
        DateEdit1.DateTime = Now

        ' The format list is built before the channels are loaded.
        loadListFormat()

        Dim channel As stream
        For i As Integer = 0 To AppConstants.DefaultState.list.Count - 1
            comboChannel.Items.Add(CType(AppConstants.DefaultState.list(i), stream).title)
        Next

        ' Expects at least one selected row in the main form's stream tree and reads its third
        ' column as the stream UID.
        channel = AppConstants.DefaultState.getStreamFromUID(CStr(My.Forms.main.GetStreamTree().Selection(0)(2)))
        ' Setting Text to the title of a listed item selects that item, which fires
        ' comboChannel_SelectedIndexChanged and fills in the default title.
        comboChannel.Text = channel.title
        nowMinute.Value = AppConstants.DefaultDuration
        laterDuration.Value = AppConstants.DefaultDuration

        ' The panel's lists are filled from the Supported collections, which start as Nothing.
        ConversionPresets.LoadCollections()
        videoSettingsCtl = New EncoderSettingsControl
        Panel3.Controls.Add(videoSettingsCtl)
        videoSettingsCtl.Dock = DockStyle.Fill
        videoSettingsCtl.InitializeLifetimeService()
    End Sub
    ''' <summary>
    ''' Fills idealFormatInfo and ImageList3 in pairs, so the icon for format i is image i. The
    ''' combo shows each description with its line breaks removed; for example, a description "AB"
    ''' split over two lines becomes the single item "AB". The last step selects the preset last
    ''' stored in ConversionPresets.SelectedPreset.
    ''' </summary>
    Private Sub loadListFormat()
        ComboFormat.DropDownStyle = ComboBoxStyle.DropDownList
        Dim imgLst As ImageList.ImageCollection = ImageList3.Images
        imgLst.Add(System.Drawing.SystemIcons.Application)
        Me.idealFormatInfo.Add(0, StringTable.GetString(1064336207))
        imgLst.Add(System.Drawing.SystemIcons.Asterisk)
        Me.idealFormatInfo.Add(1, StringTable.GetString(1064327231))
        imgLst.Add(System.Drawing.SystemIcons.Asterisk)
        Me.idealFormatInfo.Add(2, StringTable.GetString(1064327173))
        imgLst.Add(System.Drawing.SystemIcons.Error)
        Me.idealFormatInfo.Add(3, StringTable.GetString(1064327179))
        imgLst.Add(System.Drawing.SystemIcons.Exclamation)
        Me.idealFormatInfo.Add(4, StringTable.GetString(1064327199))
        imgLst.Add(System.Drawing.SystemIcons.Hand)
        Me.idealFormatInfo.Add(5, StringTable.GetString(1064327395))
        imgLst.Add(System.Drawing.SystemIcons.Information)
        Me.idealFormatInfo.Add(6, StringTable.GetString(1064327401))
        imgLst.Add(System.Drawing.SystemIcons.Information)
        Me.idealFormatInfo.Add(7, StringTable.GetString(1064327423))
        imgLst.Add(System.Drawing.SystemIcons.Information)
        Me.idealFormatInfo.Add(8, StringTable.GetString(1064327365))
        imgLst.Add(System.Drawing.SystemIcons.Information)
        Me.idealFormatInfo.Add(9, StringTable.GetString(1064327368))
        imgLst.Add(System.Drawing.SystemIcons.Information)
        Me.idealFormatInfo.Add(10, StringTable.GetString(1064327385))
        imgLst.Add(System.Drawing.SystemIcons.Information)
        Me.idealFormatInfo.Add(11, StringTable.GetString(1064327340))
        imgLst.Add(System.Drawing.SystemIcons.Information)
        Me.idealFormatInfo.Add(12, StringTable.GetString(1064327345))
        imgLst.Add(System.Drawing.SystemIcons.Information)
        Me.idealFormatInfo.Add(13, StringTable.GetString(1064327303))
        imgLst.Add(System.Drawing.SystemIcons.Information)
        Me.idealFormatInfo.Add(14, StringTable.GetString(1064327309))
        imgLst.Add(System.Drawing.SystemIcons.Information)
        Me.idealFormatInfo.Add(15, StringTable.GetString(1064327325))
        imgLst.Add(System.Drawing.SystemIcons.Information)
        Me.idealFormatInfo.Add(16, StringTable.GetString(1064327530))
        imgLst.Add(System.Drawing.SystemIcons.Information)
        Me.idealFormatInfo.Add(17, StringTable.GetString(1064327549))
        imgLst.Add(System.Drawing.SystemIcons.Information)
        Me.idealFormatInfo.Add(18, StringTable.GetString(1064327500))
        imgLst.Add(System.Drawing.SystemIcons.Information)

        ComboFormat.MaxDropDownItems = 6
        ComboFormat.Items.Clear()
        ComboFormat.Text = String.Empty
        ' The bound 18 must match the last key added above; a key with no entry would make CType
        ' give Nothing for that row.
        For i As Integer = 0 To 18
            Dim str As String = String.Join(String.Empty, Split(CType(Me.idealFormatInfo(i), String), System.Environment.NewLine))
            ComboFormat.Items.Add(str)
        Next
        ComboFormat.Text = ConversionPresets.SelectedPreset
    End Sub

    ''' <summary>
    ''' drawing format data
    ''' </summary>
    Private Sub ComboFormat_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ComboFormat.DrawItem
        ' Any error while drawing is caught and ignored, so a bad row leaves its space blank
        ' instead of breaking the list.
        Try
            If e.Index < 0 Then Exit Sub
            Dim strDescr As String = CType(Me.idealFormatInfo(e.Index), String)
            Dim objGrp As System.Drawing.Graphics = e.Graphics
            Dim wsBrush As New SolidBrush(System.Drawing.Color.WhiteSmoke)
            Dim bsBrush As New SolidBrush(System.Drawing.Color.Blue)
            Dim whBrush As New SolidBrush(System.Drawing.Color.White)
            Dim bkBrush As New SolidBrush(System.Drawing.Color.Black)
            Dim grBrush As New SolidBrush(System.Drawing.Color.Gray)
            Dim fnt As New Font(StringTable.GetString(1064337070), 10, FontStyle.Bold)
            Dim small_fnt As New Font(StringTable.GetString(1064337070), 8)
            Dim img As Image = ImageList3.Images.Item(e.Index)
            ' In fixed-height mode the row height is recomputed from the tallest of icon and text
            ' plus 5%; for example, a 32-pixel icon and 16-pixel text give 33.6, stored as 34.
            If ComboFormat.DrawMode = Windows.Forms.DrawMode.OwnerDrawFixed Then
                Dim fltHeight As Single = Math.Max(img.Height, e.Graphics.MeasureString(strDescr, ComboFormat.Font).Height) * 1.05
                ComboFormat.ItemHeight = CInt(fltHeight)
            End If
            ' Selected rows get a blue background and all others a white one.
            Dim selected As Boolean = isSelected(e.State)

            'paint rectangle
            objGrp.FillRectangle(If(selected, bsBrush, whBrush), e.Bounds)
            Dim imgItem As Image = ImageList3.Images.Item(e.Index)
            objGrp.DrawImage(imgItem, 5, _
                    e.Bounds.Top + (e.Bounds.Height - imgItem.Height) \ 2)
            'paint text
            objGrp.DrawString(strDescr, fnt, bkBrush, _
                    e.Bounds.Left + imgItem.Width + 5, e.Bounds.Top + 3)
            'paint info
            Dim strInfo As String
            ' For most rows the grey info line is built by applying that row's preset to
            ' ConversionPresets and describing the resulting settings; rows 16 and 17 describe
            ' audio settings instead, and rows 0 and 18 use fixed text.
            Select Case e.Index
                Case 0
                    strInfo = StringTable.GetString(1064336207)
                Case 1
                    ConversionPresets.ApplyLowPreset()
                    ConversionPresets.LoadSettingsFor(StringTable.GetString(1064327231))
                    strInfo = ConversionPresets.DescribeVideoSettings()
                Case 2
                    ConversionPresets.ApplyMediumPreset()
                    ConversionPresets.LoadSettingsFor(StringTable.GetString(1064327173))
                    strInfo = ConversionPresets.DescribeVideoSettings()
                Case 3
                    ConversionPresets.ApplyPremiumPreset()
                    ConversionPresets.LoadSettingsFor(StringTable.GetString(1064327179))
                    strInfo = ConversionPresets.DescribeVideoSettings()
                Case 4
                    ConversionPresets.ApplyHighPreset()
                    ConversionPresets.LoadSettingsFor(StringTable.GetString(1064327199))
                    strInfo = ConversionPresets.DescribeVideoSettings()
                Case 5
                    ConversionPresets.ApplyMobilePreset()
                    ConversionPresets.LoadSettingsFor(StringTable.GetString(1064327395))
                    strInfo = ConversionPresets.DescribeVideoSettings()
                Case 6
                    ConversionPresets.ApplyStandardAltPreset()
                    ConversionPresets.LoadSettingsFor(StringTable.GetString(1064327401))
                    strInfo = ConversionPresets.DescribeVideoSettings()
                Case 7
                    ConversionPresets.ApplyWidescreenPreset()
                    ConversionPresets.LoadSettingsFor(StringTable.GetString(1064327423))
                    strInfo = ConversionPresets.DescribeVideoSettings()
                Case 8
                    ConversionPresets.ApplySmallPreset()
                    ConversionPresets.LoadSettingsFor(StringTable.GetString(1064327365))
                    strInfo = ConversionPresets.DescribeVideoSettings()
                Case 9
                    ConversionPresets.ApplyLargePreset()
                    ConversionPresets.LoadSettingsFor(StringTable.GetString(1064327368))
                    strInfo = ConversionPresets.DescribeVideoSettings()
                Case 10
                    ConversionPresets.ApplyWidePreset()
                    ConversionPresets.LoadSettingsFor(StringTable.GetString(1064327385))
                    strInfo = ConversionPresets.DescribeVideoSettings()
                Case 11
                    ConversionPresets.ApplyTabletPreset()
                    ConversionPresets.LoadSettingsFor(StringTable.GetString(1064327340))
                    strInfo = ConversionPresets.DescribeVideoSettings()
                Case 12
                    ConversionPresets.ApplyPortablePreset()
                    ConversionPresets.LoadSettingsFor(StringTable.GetString(1064327345))
                    strInfo = ConversionPresets.DescribeVideoSettings()
                Case 13
                    ConversionPresets.ApplyDesktopPreset()
                    ConversionPresets.LoadSettingsFor(StringTable.GetString(1064327303))
                    strInfo = ConversionPresets.DescribeVideoSettings()
                Case 14
                    ConversionPresets.ApplyStandardPreset()
                    ConversionPresets.LoadSettingsFor(StringTable.GetString(1064327309))
                    strInfo = ConversionPresets.DescribeVideoSettings()
                Case 15
                    ConversionPresets.ApplyCompactPreset()
                    ConversionPresets.LoadSettingsFor(StringTable.GetString(1064327325))
                    strInfo = ConversionPresets.DescribeVideoSettings()
                Case 16
                    ConversionPresets.ApplyThumbnailPreset()
                    ConversionPresets.LoadSettingsFor(StringTable.GetString(1064327530))
                    strInfo = ConversionPresets.DescribeAudioSettings()
                Case 17
                    ConversionPresets.ApplyIconPreset()
                    ConversionPresets.LoadSettingsFor(StringTable.GetString(1064327549))
                    strInfo = ConversionPresets.DescribeAudioSettings()
                Case 18
                    strInfo = StringTable.GetString(1064327458)
            End Select
            ' Drawing a row changes the shared preset, so the preset named by the combo's current
            ' text is applied again to undo that change before the next row or the next recording.
            ConversionPresets.ApplyPreset(ComboFormat.Text)
            ' The info line sits 17 pixels below the row top, under the bold title drawn at 3
            ' pixels, both beginning 5 pixels to the right of the icon.
            objGrp.DrawString(strInfo, small_fnt, grBrush, e.Bounds.Left + _
                imgItem.Width + 5, e.Bounds.Top + 17)
            bsBrush.Dispose()
            whBrush.Dispose()
            bkBrush.Dispose()
            grBrush.Dispose()
            wsBrush.Dispose()
            fnt.Dispose()
            small_fnt.Dispose()

            bsBrush = Nothing
            whBrush = Nothing
            bkBrush = Nothing
            grBrush = Nothing

        Catch ex As Exception
            'do nothing
        End Try
    End Sub
    ''' <summary>
    ''' In variable-height mode each row is as tall as the larger of its icon and its text, plus 5%,
    ''' and as wide as the combo itself; errors are ignored here as in drawing.
    ''' </summary>
    Private Sub ComboFormat_MeasureItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles ComboFormat.MeasureItem
        Try
            If e.Index < 0 Then Exit Sub
            Dim strDescr As String = CType(Me.idealFormatInfo(e.Index), String)
            Dim strFilter As String
            strFilter = String.Join(String.Empty, Split(strDescr, System.Environment.NewLine))
            Dim img As Image = ImageList3.Images.Item(e.Index)
            Dim ItemHeight As Single = Math.Max(img.Height, e.Graphics.MeasureString(strDescr, ComboFormat.Font).Height) * 1.05
            e.ItemHeight = CInt(ItemHeight)
            ' For a drop-down list the combo's own item height follows the full description;
            ' otherwise it follows the text with line breaks removed.
            If ComboFormat.DropDownStyle = ComboBoxStyle.DropDownList Then
                ComboFormat.ItemHeight = CInt(ItemHeight)
            Else
                ComboFormat.ItemHeight = CInt(e.Graphics.MeasureString(strFilter, ComboFormat.Font).Height * 1.05)
            End If
            e.ItemWidth = ComboFormat.Width
        Catch ex As Exception
            'do nothing
        End Try
    End Sub
    ''' <summary>
    ''' Builds a version string from the OS major and minor numbers and, for the listed versions,
    ''' counts only certain exact DrawItemState combinations as selected. A state with any extra
    ''' flag, or any other OS version, reaches the end of the function and returns the default
    ''' False.
    ''' </summary>
    Private Function isSelected(ByVal state As DrawItemState) As Boolean
        Dim strOsName As String = System.Environment.OSVersion.Version.Major.ToString + StringTable.GetString(1064335367) + System.Environment.OSVersion.Version.Minor.ToString
        If strOsName = StringTable.GetString(1064327479) Then
            If state = (DrawItemState.NoAccelerator Or DrawItemState.NoFocusRect Or DrawItemState.Selected Or DrawItemState.Focus) Then Return True
        ElseIf ((strOsName = StringTable.GetString(1064327485)) Or (strOsName = StringTable.GetString(1064327427))) Then
            If ((state = (DrawItemState.Selected Or DrawItemState.Focus)) Or (state = (DrawItemState.Selected)) Or (state = (DrawItemState.Focus))) Then Return True
        End If
    End Function

    ''' <summary>
    ''' Toggles the form between 477 pixels wide (settings hidden) and 760 pixels (settings panel
    ''' shown), refreshing the settings lists first and again when the panel opens.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        videoSettingsCtl.PopulateLists()
        If (Me.Width = 760) Then
            Me.Width = 477
        Else
            Me.Width = 760
            videoSettingsCtl.PopulateLists()
        End If
    End Sub
    ''' <summary>
    ''' Saving the settings collapses the form back to its narrow width.
    ''' </summary>
    Private Sub videoSettingsCtl_Saved() Handles videoSettingsCtl.Saved
        Me.Width = 477
    End Sub

    Private Sub videoSettingsCtl_Changed() Handles videoSettingsCtl.Changed
        ' Reapplying the chosen preset and refreshing the combo makes the drawn preset
        ' descriptions show the changed settings.
        ConversionPresets.ApplyPreset(ComboFormat.Text)
        ComboFormat.Refresh()
    End Sub

    Private Sub DateEditLater_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit1.TextChanged
        ValidateLaterDateAndTime()
    End Sub

    ''' <summary>
    ''' On vérifie si le temps est valide
    ''' </summary>
    Private Function ValidateLaterDateAndTime() As Boolean
        If radioLater.Checked Then
            Dim TSpan As TimeSpan = DateEdit1.DateTime - Now
            ' check if overall time is valid
            If TSpan.TotalDays < -0.005 Then ' if negative
                DateEdit1.DateTime = Now
                MsgBox(StringTable.GetString(1064327433), vbExclamation)
                Return False
            ElseIf TSpan.TotalDays > -0.005 Then
                ' check if time is valid
                Dim DateToValidate As New DateTime(DateEdit1.DateTime.Year, DateEdit1.DateTime.Month, DateEdit1.DateTime.Day, CInt(spinHour.Value), CInt(spinMinute.Value), 0)
                TSpan = DateToValidate - Now
                If TSpan.TotalMinutes < -5 Then
                    MsgBox(StringTable.GetString(1064327433), vbExclamation)
                    spinHour.Value = Now.Hour
                    spinMinute.Value = Now.Minute
                    DateEdit1.DateTime = Now
                    Return False
                Else
                    Return True
                End If
            Else
                Return True
            End If
        End If
        Return True
    End Function

    Private Sub comboChannel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboChannel.SelectedIndexChanged
        ' Each channel change replaces the title with the channel name plus a fixed suffix,
        ' overwriting anything typed.
        txtTitle.Text = comboChannel.Text & StringTable.GetString(1064328781)
    End Sub

    Private Sub ComboFormat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboFormat.SelectedIndexChanged
        ' The first entry, whose text equals format 0's description, is stored as the selected
        ' preset without being applied, and it disables and hides the settings panel; every other
        ' entry is applied and enables the settings button.
        If ComboFormat.Text = StringTable.GetString(1064336207) Then
            ConversionPresets.SelectedPreset = ComboFormat.Text
            Button3.Enabled = False
            Me.Width = 477
        Else
            Button3.Enabled = True
            ConversionPresets.ApplyPreset(ComboFormat.Text)
        End If
        ' IsConfigured is True only for the entry whose text equals format 18's description.
        If ComboFormat.Text = StringTable.GetString(1064327500) Then
            ConversionPresets.IsConfigured = True
        Else
            ConversionPresets.IsConfigured = False
        End If
        ' The selected preset is saved to the application settings on every change, so the next
        ' load of loadListFormat starts with it.
        AppPaths.WriteSetting(StringTable.GetString(1064328799), StringTable.GetString(1064328750), ConversionPresets.SelectedPreset)
        ' A width over 477 means the settings panel is open, so its lists are refreshed for the
        ' new preset.
        If Me.Width > 477 Then
            videoSettingsCtl.PopulateLists()
        End If
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
