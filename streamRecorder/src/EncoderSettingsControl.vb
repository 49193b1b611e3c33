''' <summary>
''' A settings panel that fills its combo boxes from the ConversionPresets lists, offers per-preset
''' choices in VCodecCombo and ACodecCombo, and shows the current ConversionPresets values.
''' PopulateLists must run first, because UpdateQualityControl sets combo text that should match the
''' freshly loaded items. PresetButton applies the ConversionPresets method that matches the
''' selected preset, refreshes the display, and then goes through the same save path as OK. That
''' save path writes every control under a "&lt;preset&gt;/default" section and a "VideoCodec"
''' section through AppPaths.WriteSetting, then raises Changed and Saved. ConversionPresets is the
''' shared state that every handler reads and writes.
''' </summary>
Public NotInheritable Class EncoderSettingsControl

    Public Delegate Sub ChangedHandler()
    Public Delegate Sub SavedHandler()

    ''' <summary>
    ''' Changed is raised after this control alters ConversionPresets. Saved is raised after OK and
    ''' also on Cancel, so it tells the host that the control is finished either way.
    ''' </summary>
    Public Event Changed As ChangedHandler
    Public Event Saved As SavedHandler

    ''' <summary>
    ''' Clears every list before refilling it, so calling this repeatedly never duplicates items.
    ''' </summary>
    Public Sub PopulateLists()

        SizeCombo.Items.Clear()
        AspectCombo.Items.Clear()
        FpsCombo.Items.Clear()
        FrequencyCombo.Items.Clear()
        ChannelCombo.Items.Clear()
        ABitrateCombo.Items.Clear()

        ' Each loop reads indices 1 through Count, so these lists are treated as one-based. An
        ' empty list adds nothing.
        For i = 1 To ConversionPresets.SupportedFormats.Count
            SizeCombo.Items.Add(ConversionPresets.SupportedFormats(i))
        Next

        For i = 1 To ConversionPresets.SupportedAudioCodecs.Count
            AspectCombo.Items.Add(ConversionPresets.SupportedAudioCodecs(i))
        Next

        For i = 1 To ConversionPresets.SupportedFrameSizes.Count
            FpsCombo.Items.Add(ConversionPresets.SupportedFrameSizes(i))
        Next

        For i = 1 To ConversionPresets.SupportedDevices.Count
            FrequencyCombo.Items.Add(ConversionPresets.SupportedDevices(i))
        Next

        For i = 1 To ConversionPresets.SupportedContainers.Count
            ChannelCombo.Items.Add(ConversionPresets.SupportedContainers(i))
        Next

        For i = 1 To ConversionPresets.SupportedProfiles.Count
            ABitrateCombo.Items.Add(ConversionPresets.SupportedProfiles(i))
        Next

        ' Resets the tab, checkbox and panel to their defaults before the preset branch below may
        ' override them.
        MainTabs.SelectedTab = SettingsTab

        VCodecCombo.Items.Clear()
        ACodecCombo.Items.Clear()
        EnabledCheckBox.Checked = False
        SettingsPanel.Visible = True

        ' The upper-cased comparison makes the match case-insensitive, and SelectedPreset must not
        ' be Nothing. For example, "theora" takes the THEORA branch: it adds "THEORA" to
        ' VCodecCombo and "VBR" and "CBR" to ACodecCombo. A preset that matches no branch leaves
        ' both combos empty and the panel visible.
        Dim eVideoCodec As String = ConversionPresets.SelectedPreset.ToUpper
        If eVideoCodec = "H263" Then
            VCodecCombo.Items.Add("16 Kbit/sec")
            VCodecCombo.Items.Add("24 Kbit/sec")
            VCodecCombo.Items.Add("32 Kbit/sec")
            VCodecCombo.Items.Add("48 Kbit/sec")
            VCodecCombo.Items.Add("64 Kbit/sec")
            VCodecCombo.Items.Add("96 Kbit/sec")
            VCodecCombo.Items.Add("128 Kbit/sec")
            VCodecCombo.Items.Add("160 Kbit/sec")
            ACodecCombo.Items.Add("CBR")
            ACodecCombo.Items.Add("Low CBR")
            ACodecCombo.Items.Add("VBR")
        ElseIf eVideoCodec = "MP43" Then
            VCodecCombo.Items.Add("128 Kbit/sec")
            VCodecCombo.Items.Add("")
            ACodecCombo.Items.Add("CBR")
        ElseIf eVideoCodec = "MPEG4" Then
            VCodecCombo.Items.Add("MPEG4")
            ACodecCombo.Items.Add("CBR")
            ACodecCombo.Items.Add("Low CBR")
        ElseIf eVideoCodec = "THEORA" Then
            VCodecCombo.Items.Add("THEORA")
            ACodecCombo.Items.Add("VBR")
            ACodecCombo.Items.Add("CBR")
        ElseIf eVideoCodec = "WMV" Then
            VCodecCombo.Items.Add("32 Kbit/sec")
            VCodecCombo.Items.Add("WMV")
            VCodecCombo.Items.Add("64 Kbit/sec")
            ACodecCombo.Items.Add("VBR")
        ElseIf eVideoCodec = "MJPEG" Then
            VCodecCombo.Items.Add("WMV")
            VCodecCombo.Items.Add("64 Kbit/sec")
            ACodecCombo.Items.Add("VBR")
        ElseIf eVideoCodec = "INTELH263" Then
            VCodecCombo.Items.Add("INTELH263")
            ACodecCombo.Items.Add("Low CBR")
        ElseIf eVideoCodec = "FLV1" Then
            VCodecCombo.Items.Add("WMV")
            VCodecCombo.Items.Add("64 Kbit/sec")
            ACodecCombo.Items.Add("VBR")
        ElseIf eVideoCodec = "HUFFYUV" Then
            VCodecCombo.Items.Add("WMV")
            VCodecCombo.Items.Add("64 Kbit/sec")
            ACodecCombo.Items.Add("VBR")
        ElseIf eVideoCodec = "MSMPEG42V2" Then
            VCodecCombo.Items.Add("WMV")
            VCodecCombo.Items.Add("64 Kbit/sec")
            ACodecCombo.Items.Add("VBR")
        ElseIf eVideoCodec = "MSMPEG4V3" Then
            VCodecCombo.Items.Add("WMV")
            VCodecCombo.Items.Add("64 Kbit/sec")
            ACodecCombo.Items.Add("VBR")
        ElseIf eVideoCodec = "MP2MSMPEG4V3" Then
            VCodecCombo.Items.Add("16 Kbit/sec")
            VCodecCombo.Items.Add("32 Kbit/sec")
            VCodecCombo.Items.Add("WMV")
            VCodecCombo.Items.Add("64 Kbit/sec")
            ACodecCombo.Items.Add("VBR")
        ElseIf eVideoCodec = "MSMPEG4V1" Then
            VCodecCombo.Items.Add("WMV")
            VCodecCombo.Items.Add("64 Kbit/sec")
            ACodecCombo.Items.Add("VBR")
        ElseIf eVideoCodec = "MSMPEG4V2" Then
            VCodecCombo.Items.Add("THEORA")
            ACodecCombo.Items.Add("VBR")
            ACodecCombo.Items.Add("CBR")
        ElseIf eVideoCodec = "VIDEO/X-MS-ASF" Then
            VCodecCombo.Items.Add("THEORA")
            ACodecCombo.Items.Add("VBR")
            ACodecCombo.Items.Add("CBR")
        ElseIf eVideoCodec = "MP2V_PRIVATE" Then
            MainTabs.SelectedTab = OutputTab
            EnabledCheckBox.Checked = True
        ElseIf eVideoCodec = "EXTERNAL" Then
            SettingsPanel.Visible = False
            ACodecCombo.Items.Add("Low CBR")
        ElseIf eVideoCodec = "NULL" Then
            SettingsPanel.Visible = False
            ACodecCombo.Items.Add("VBR")
        End If

        ' These two text boxes are copied back to the same properties on OK, so the values
        ' round-trip.
        NotesTextBox.Text = ConversionPresets.FallbackFormat
        SuffixTextBox.Text = ConversionPresets.DefaultFormat

        ' Runs last so that the Text assignments apply to lists that have already been filled.
        UpdateQualityControl()

    End Sub

    ''' <summary>
    ''' Each control is paired with one ConversionPresets property here, and OK writes those same
    ''' controls under fixed keys. Changing a pairing therefore means changing both methods.
    ''' </summary>
    Private Sub UpdateQualityControl()

        ' CInt rounds half to even, so 96.5 becomes 96. The value must lie within the TrackBar's
        ' Minimum and Maximum, or assigning Value throws.
        BitrateTrack.Value = CInt(ConversionPresets.VideoBitrate)
        BitrateValueLabel.Text = ConversionPresets.VideoBitrate.ToString & " Kbit/sec"
        VCodecCombo.Text = ConversionPresets.VideoFormat
        ACodecCombo.Text = ConversionPresets.FrameSize
        SizeCombo.Text = ConversionPresets.VideoFilter
        AspectCombo.Text = ConversionPresets.AudioChannels
        FpsCombo.Text = ConversionPresets.FrameRate
        FrequencyCombo.Text = ConversionPresets.Muxer
        ChannelCombo.Text = ConversionPresets.QualityLevel
        ABitrateCombo.Text = ConversionPresets.AudioBitrate.ToString

    End Sub

    ''' <summary>
    ''' The tests are independent, but the preset names are distinct, so at most one Apply method
    ''' runs. NULL or an unknown preset applies nothing, yet the display is still refreshed and the
    ''' settings are still saved.
    ''' </summary>
    Private Sub PresetButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetButton.Click

        If ConversionPresets.SelectedPreset.ToUpper = "H263" Then ConversionPresets.ApplyLowPreset()
        If ConversionPresets.SelectedPreset.ToUpper = "MP43" Then ConversionPresets.ApplyMediumPreset()
        If ConversionPresets.SelectedPreset.ToUpper = "MPEG4" Then ConversionPresets.ApplyPremiumPreset()
        If ConversionPresets.SelectedPreset.ToUpper = "THEORA" Then ConversionPresets.ApplyHighPreset()
        If ConversionPresets.SelectedPreset.ToUpper = "WMV" Then ConversionPresets.ApplyMobilePreset()
        If ConversionPresets.SelectedPreset.ToUpper = "MJPEG" Then ConversionPresets.ApplyStandardAltPreset()
        If ConversionPresets.SelectedPreset.ToUpper = "INTELH263" Then ConversionPresets.ApplyWidescreenPreset()
        If ConversionPresets.SelectedPreset.ToUpper = "MP2V_PRIVATE" Then ConversionPresets.ApplyTvPreset()
        If ConversionPresets.SelectedPreset.ToUpper = "FLV1" Then ConversionPresets.ApplySmallPreset()
        If ConversionPresets.SelectedPreset.ToUpper = "HUFFYUV" Then ConversionPresets.ApplyLargePreset()
        If ConversionPresets.SelectedPreset.ToUpper = "MSMPEG42V2" Then ConversionPresets.ApplyWidePreset()
        If ConversionPresets.SelectedPreset.ToUpper = "MSMPEG4V3" Then ConversionPresets.ApplyTabletPreset()
        If ConversionPresets.SelectedPreset.ToUpper = "MP2MSMPEG4V3" Then ConversionPresets.ApplyPortablePreset()
        If ConversionPresets.SelectedPreset.ToUpper = "MSMPEG4V1" Then ConversionPresets.ApplyDesktopPreset()
        If ConversionPresets.SelectedPreset.ToUpper = "MSMPEG4V2" Then ConversionPresets.ApplyStandardPreset()
        If ConversionPresets.SelectedPreset.ToUpper = "VIDEO/X-MS-ASF" Then ConversionPresets.ApplyCompactPreset()
        If ConversionPresets.SelectedPreset.ToUpper = "EXTERNAL" Then ConversionPresets.ApplyThumbnailPreset()

        UpdateQualityControl()
        RaiseEvent Changed()

        ' Reuses the OK handler, so applying a preset also persists it and raises Saved.
        OkButton_Click(sender, e)

    End Sub

    ''' <summary>
    ''' The section name is built from SelectedPreset. For example, "WMV" writes to "WMV/default".
    ''' These writes happen before the checkbox can switch SelectedPreset, so they land under the
    ''' preset that was showing.
    ''' </summary>
    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click

        AppPaths.WriteSetting(ConversionPresets.SelectedPreset & "/default", "asize", VCodecCombo.Text)
        AppPaths.WriteSetting(ConversionPresets.SelectedPreset & "/default", "vsize", SizeCombo.Text)
        AppPaths.WriteSetting(ConversionPresets.SelectedPreset & "/default", "aspect", AspectCombo.Text)
        AppPaths.WriteSetting(ConversionPresets.SelectedPreset & "/default", "fps", FpsCombo.Text)
        ' Str puts a leading space before non-negative numbers and Trim removes it, so 128 becomes
        ' " 128" and then "128".
        AppPaths.WriteSetting(ConversionPresets.SelectedPreset & "/default", "quality", Trim(Str(BitrateTrack.Value)))
        AppPaths.WriteSetting(ConversionPresets.SelectedPreset & "/default", "acodec", ACodecCombo.Text)
        AppPaths.WriteSetting(ConversionPresets.SelectedPreset & "/default", "channels", FrequencyCombo.Text)
        AppPaths.WriteSetting(ConversionPresets.SelectedPreset & "/default", "channel", ChannelCombo.Text)
        AppPaths.WriteSetting(ConversionPresets.SelectedPreset & "/default", "bitrate", ABitrateCombo.Text)

        ' Raising Changed here means a checked box fires Changed twice in one click, once now and
        ' again below.
        If EnabledCheckBox.Checked Then
            ConversionPresets.SelectedPreset = "MP2V_PRIVATE"
            RaiseEvent Changed()
            AppPaths.WriteSetting("VideoCodec", "use", "true")
        Else
            AppPaths.WriteSetting("VideoCodec", "use", "false")
        End If

        ' SuffixTextBox is stored under "delay" and NotesTextBox under "options", in addition to
        ' updating ConversionPresets in memory.
        ConversionPresets.FallbackFormat = NotesTextBox.Text
        ConversionPresets.DefaultFormat = SuffixTextBox.Text
        AppPaths.WriteSetting("VideoCodec", "delay", SuffixTextBox.Text)
        AppPaths.WriteSetting("VideoCodec", "options", NotesTextBox.Text)

        ' Changed is raised before Saved, so listeners can react to the new values before the host
        ' treats the panel as done.
        RaiseEvent Changed()
        RaiseEvent Saved()

    End Sub

    ''' <summary>
    ''' Updates VideoBitrate live while dragging. It neither saves nor raises Changed; the slider
    ''' value is only persisted by OK, as "quality".
    ''' </summary>
    Private Sub BitrateTrack_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles BitrateTrack.Scroll

        ConversionPresets.VideoBitrate = BitrateTrack.Value
        BitrateValueLabel.Text = ConversionPresets.VideoBitrate.ToString & " Kbit/sec"

    End Sub

    Private Sub EncoderSettingsControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Writes nothing, but any VideoBitrate change already made by dragging the slider stays in
    ''' ConversionPresets.
    ''' </summary>
    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        RaiseEvent Saved()
    End Sub

End Class
