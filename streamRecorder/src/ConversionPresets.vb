''' <summary>
''' Keeps one set of conversion settings in module-wide fields and turns them into output text.
''' ApplyPreset fills the fields through one of the Apply*Preset methods, lays any stored per-preset
''' values from AppPaths.ReadSetting over them, and records the chosen name with
''' AppPaths.WriteSetting; LoadSettingsFor repeats only the overlay step. GetOutputExtension and
''' BuildCommandLine then choose their text by exact comparison with SelectedPreset, while
''' DescribeVideoSettings and DescribeAudioSettings join the raw field values. LoadCollections
''' separately fills the Supported* option lists, which stay Nothing until it runs. All state is
''' shared, so every caller sees whatever the last call left.
''' </summary>
Module ConversionPresets

    ''' <summary>
    ''' Holds a fixed resource string before any ApplyPreset call, so GetOutputExtension and
    ''' BuildCommandLine already answer from it. ApplyPreset is the only method in this module that
    ''' assigns it.
    ''' </summary>
    Public SelectedPreset As String = ResourceStrings.ne(1064327029)

    ''' <summary>
    ''' Each Supported* collection is Nothing until LoadCollections assigns a new one. The private
    ''' loaders that add to them run only from LoadCollections, after those assignments.
    ''' </summary>
    Public SupportedFormats As Collection

    Public SupportedAudioCodecs As Collection

    Public SupportedFrameSizes As Collection

    Public SupportedDevices As Collection

    Public SupportedContainers As Collection

    Public SupportedProfiles As Collection

    ''' <summary>
    ''' Stays in force until a preset method or a stored override replaces it. ApplyThumbnailPreset
    ''' and ApplyIconPreset do not set it, so after one of them it keeps the previous preset's
    ''' bitrate, and DescribeVideoSettings still shows that value.
    ''' </summary>
    Public VideoBitrate As Long = 650

    ''' <summary>
    ''' Every Apply*Preset method sets this, to values between 64 and 448, so the starting 128 only
    ''' matters before the first preset or override is applied.
    ''' </summary>
    Public AudioBitrate As Long = 128

    ''' <summary>
    ''' These string fields start empty and are filled only by a preset method or a stored override.
    ''' BuildCommandLine and the Describe functions join them as they stand, so an empty field
    ''' leaves nothing between its neighbouring separators.
    ''' </summary>
    Public VideoFormat As String = String.Empty

    Public FrameSize As String = String.Empty

    ''' <summary>
    ''' BuildCommandLine passes this through BuildFilterArgument, but DescribeVideoSettings shows it
    ''' unchanged, so the two outputs can differ for the same value.
    ''' </summary>
    Public VideoFilter As String = String.Empty

    Public AudioChannels As String = String.Empty

    Public FrameRate As String = String.Empty

    ''' <summary>
    ''' Written into BuildCommandLine output as stored, without a GetDisplayLabel lookup, unlike
    ''' VideoFormat and FrameSize.
    ''' </summary>
    Public Muxer As String = String.Empty

    Public QualityLevel As String = String.Empty

    Public DefaultFormat As String = ResourceStrings.ne(1064327035)

    Public FallbackFormat As String = ResourceStrings.ne(1064326977)

    Public IsConfigured As Boolean = False

    ''' <summary>
    ''' After it returns, SelectedPreset holds the name, and each field holds a stored override if
    ''' there is one, else the matched preset's value, else whatever was there before. The
    ''' Supported* collections are not touched, so LoadCollections does not depend on this call.
    ''' </summary>
    Public Sub ApplyPreset(ByVal presetName As String)
        ' This one input is replaced by the name that selects ApplyLowPreset. The replaced name is
        ' what is stored in SelectedPreset, used for the override lookups and passed to
        ' AppPaths.WriteSetting. LoadSettingsFor does not apply this replacement.
        If presetName = ResourceStrings.ne(1064336879) Then
            presetName = ResourceStrings.ne(1064327231)
        End If
        ' A Nothing presetName is stored as it is, and the ToUpper call below then throws
        ' NullReferenceException. At that point SelectedPreset has already been replaced, but no
        ' setting field has changed.
        SelectedPreset = presetName
        ' Matching uses the upper-cased name, but SelectedPreset keeps presetName exactly as
        ' passed, and GetOutputExtension and BuildCommandLine compare SelectedPreset without
        ' upper-casing it.
        ' A name that matches no case runs no preset method, so every field keeps what the
        ' previous preset, override or default left. ToUpper follows the current culture.
        Select Case SelectedPreset.ToUpper()
            ' Each of the 17 case strings leads to one preset method, and no two cases call the
            ' same method.
            Case ResourceStrings.ne(1064327231)
                ApplyLowPreset()
            Case ResourceStrings.ne(1064327173)
                ApplyMediumPreset()
            Case ResourceStrings.ne(1064327179)
                ApplyPremiumPreset()
            Case ResourceStrings.ne(1064327199)
                ApplyHighPreset()
            Case ResourceStrings.ne(1064327395)
                ApplyMobilePreset()
            Case ResourceStrings.ne(1064327401)
                ApplyStandardAltPreset()
            Case ResourceStrings.ne(1064327423)
                ApplyWidescreenPreset()
            Case ResourceStrings.ne(1064327365)
                ApplySmallPreset()
            Case ResourceStrings.ne(1064327368)
                ApplyLargePreset()
            Case ResourceStrings.ne(1064327385)
                ApplyWidePreset()
            Case ResourceStrings.ne(1064327340)
                ApplyTabletPreset()
            Case ResourceStrings.ne(1064327345)
                ApplyPortablePreset()
            Case ResourceStrings.ne(1064327303)
                ApplyDesktopPreset()
            Case ResourceStrings.ne(1064327309)
                ApplyStandardPreset()
            Case ResourceStrings.ne(1064327325)
                ApplyCompactPreset()
            Case ResourceStrings.ne(1064327530)
                ApplyThumbnailPreset()
            Case ResourceStrings.ne(1064327549)
                ApplyIconPreset()
        End Select
        ' Overrides are read only after the preset method above has set its defaults. Reversing
        ' the order would let the preset overwrite every stored value. Each lookup is keyed by
        ' presetName plus a fixed suffix, so the overrides read are those of the replaced name from
        ' the top of this method.
        Dim videoFormatValue As String = AppPaths.ReadSetting(presetName + ResourceStrings.ne(1064326920), ResourceStrings.ne(1064326929), String.Empty)
        Dim videoFilterValue As String = AppPaths.ReadSetting(presetName + ResourceStrings.ne(1064326920), ResourceStrings.ne(1064327150), String.Empty)
        Dim audioChannelsValue As String = AppPaths.ReadSetting(presetName + ResourceStrings.ne(1064326920), ResourceStrings.ne(1064327166), String.Empty)
        Dim frameRateValue As String = AppPaths.ReadSetting(presetName + ResourceStrings.ne(1064326920), ResourceStrings.ne(1064327116), String.Empty)
        Dim videoBitrateValue As String = AppPaths.ReadSetting(presetName + ResourceStrings.ne(1064326920), ResourceStrings.ne(1064327135), String.Empty)
        Dim frameSizeValue As String = AppPaths.ReadSetting(presetName + ResourceStrings.ne(1064326920), ResourceStrings.ne(1064327082), String.Empty)
        Dim muxerValue As String = AppPaths.ReadSetting(presetName + ResourceStrings.ne(1064326920), ResourceStrings.ne(1064327099), String.Empty)
        Dim qualityValue As String = AppPaths.ReadSetting(presetName + ResourceStrings.ne(1064326920), ResourceStrings.ne(1064327060), String.Empty)
        Dim audioBitrateValue As String = AppPaths.ReadSetting(presetName + ResourceStrings.ne(1064326920), ResourceStrings.ne(1064326243), String.Empty)
        ' An empty result leaves the preset's value in place. Empty is also the value passed as
        ' ReadSetting's last argument, so stored text can replace a field but can never blank it.
        If videoFormatValue <> String.Empty Then
            VideoFormat = videoFormatValue
        End If
        If frameSizeValue <> String.Empty Then
            FrameSize = frameSizeValue
        End If
        If videoFilterValue <> String.Empty Then
            VideoFilter = videoFilterValue
        End If
        If audioChannelsValue <> String.Empty Then
            AudioChannels = audioChannelsValue
        End If
        If frameRateValue <> String.Empty Then
            FrameRate = frameRateValue
        End If
        If muxerValue <> String.Empty Then
            Muxer = muxerValue
        End If
        If qualityValue <> String.Empty Then
            QualityLevel = qualityValue
        End If
        If videoBitrateValue <> String.Empty Then
            ' Val reads the leading number and ignores the rest, so stored "1500k" gives 1500 and
            ' "abc" gives 0, which does replace the bitrate because only empty text is skipped.
            ' CLng rounds a half to even, so "2.5" becomes 2, and a value beyond the Long range
            ' throws OverflowException.
            VideoBitrate = CLng(Val(videoBitrateValue))
        End If
        If audioBitrateValue <> String.Empty Then
            ' Val always uses a period as the decimal point, whatever the culture. Stored "128,5"
            ' therefore gives 128, and "128.5" also gives 128 once CLng rounds half to even, while
            ' "97.5" gives 98.
            AudioBitrate = CLng(Val(audioBitrateValue))
        End If
        ' Receives presetName after the replacement above, once the preset and its overrides are
        ' in place.
        AppPaths.WriteSetting(ResourceStrings.ne(1064328799), ResourceStrings.ne(1064328750), presetName)
    End Sub

    ''' <summary>
    ''' Sets all nine fields. It differs from ApplyCompactPreset only in VideoFilter and FrameRate
    ''' and shares its 5760 and 448 bitrates. BuildCommandLine gives the two different opening
    ''' texts, but GetOutputExtension gives them the same extension.
    ''' </summary>
    Public Sub ApplyStandardPreset()
        VideoFormat = ResourceStrings.ne(1064327199)
        FrameSize = ResourceStrings.ne(1064326270)
        VideoFilter = ResourceStrings.ne(1064326212)
        AudioChannels = ResourceStrings.ne(1064326228)
        FrameRate = ResourceStrings.ne(1064326235)
        Muxer = ResourceStrings.ne(1064326176)
        QualityLevel = ResourceStrings.ne(1064326196)
        VideoBitrate = 5760
        AudioBitrate = 448
    End Sub

    ''' <summary>
    ''' Identical to ApplyHighPreset except for Muxer and VideoBitrate, which is 5760 here and 2000
    ''' there.
    ''' </summary>
    Public Sub ApplyCompactPreset()
        VideoFormat = ResourceStrings.ne(1064327199)
        FrameSize = ResourceStrings.ne(1064326270)
        VideoFilter = ResourceStrings.ne(1064326204)
        AudioChannels = ResourceStrings.ne(1064326228)
        FrameRate = ResourceStrings.ne(1064326156)
        Muxer = ResourceStrings.ne(1064326176)
        QualityLevel = ResourceStrings.ne(1064326196)
        VideoBitrate = 5760
        AudioBitrate = 448
    End Sub

    ''' <summary>
    ''' Sets only the four fields that BuildCommandLine's short form for this preset reads:
    ''' FrameSize, Muxer, QualityLevel and AudioBitrate. VideoFormat, VideoFilter, AudioChannels,
    ''' FrameRate and VideoBitrate keep the previous preset's values, and those still appear in
    ''' DescribeVideoSettings.
    ''' </summary>
    Public Sub ApplyThumbnailPreset()
        FrameSize = ResourceStrings.ne(1064326160)
        Muxer = ResourceStrings.ne(1064326176)
        QualityLevel = ResourceStrings.ne(1064326196)
        AudioBitrate = 128
    End Sub

    ''' <summary>
    ''' Sets the same four fields as ApplyThumbnailPreset and differs from it only in FrameSize.
    ''' That FrameSize key is shared with ApplyMobilePreset and several other preset methods.
    ''' </summary>
    Public Sub ApplyIconPreset()
        FrameSize = ResourceStrings.ne(1064326374)
        Muxer = ResourceStrings.ne(1064326176)
        QualityLevel = ResourceStrings.ne(1064326196)
        AudioBitrate = 128
    End Sub

    ''' <summary>
    ''' Matches ApplyStandardAltPreset in everything but VideoFormat and FrameSize, including the
    ''' 800 video and 128 audio bitrates. BuildCommandLine and GetOutputExtension still give the two
    ''' their own opening text and extension.
    ''' </summary>
    Public Sub ApplyLowPreset()
        VideoFormat = ResourceStrings.ne(1064326380)
        FrameSize = ResourceStrings.ne(1064326396)
        VideoFilter = ResourceStrings.ne(1064326338)
        AudioChannels = ResourceStrings.ne(1064326228)
        FrameRate = ResourceStrings.ne(1064326235)
        Muxer = ResourceStrings.ne(1064326176)
        QualityLevel = ResourceStrings.ne(1064326196)
        VideoBitrate = 800
        AudioBitrate = 128
    End Sub

    ''' <summary>
    ''' The only preset with a 96 audio bitrate. Its VideoFormat and FrameSize keys both have cases
    ''' in GetDisplayLabel, which BuildCommandLine uses to turn them into labels.
    ''' </summary>
    Public Sub ApplyMediumPreset()
        VideoFormat = ResourceStrings.ne(1064326354)
        FrameSize = ResourceStrings.ne(1064326361)
        VideoFilter = ResourceStrings.ne(1064326338)
        AudioChannels = ResourceStrings.ne(1064326228)
        FrameRate = ResourceStrings.ne(1064326235)
        Muxer = ResourceStrings.ne(1064326176)
        QualityLevel = ResourceStrings.ne(1064326196)
        VideoBitrate = 900
        AudioBitrate = 96
    End Sub

    ''' <summary>
    ''' Shares VideoFilter, AudioChannels, FrameRate, Muxer and QualityLevel with
    ''' ApplyPremiumPreset. The two also get the same command-line opening and closing text and the
    ''' same extension, so only their field values tell their output apart.
    ''' </summary>
    Public Sub ApplyHighPreset()
        VideoFormat = ResourceStrings.ne(1064327199)
        FrameSize = ResourceStrings.ne(1064326270)
        VideoFilter = ResourceStrings.ne(1064326204)
        AudioChannels = ResourceStrings.ne(1064326228)
        FrameRate = ResourceStrings.ne(1064326156)
        Muxer = ResourceStrings.ne(1064326319)
        QualityLevel = ResourceStrings.ne(1064326196)
        VideoBitrate = 2000
        AudioBitrate = 448
    End Sub

    Public Sub ApplyPremiumPreset()
        ' This VideoFormat key is the same one ApplyPreset matches to select this preset.
        ' ApplyHighPreset, ApplyMobilePreset and ApplyWidescreenPreset do the same with their own
        ' keys, and GetDisplayLabel has a case for each of the four.
        VideoFormat = ResourceStrings.ne(1064327179)
        FrameSize = ResourceStrings.ne(1064326323)
        VideoFilter = ResourceStrings.ne(1064326204)
        AudioChannels = ResourceStrings.ne(1064326228)
        FrameRate = ResourceStrings.ne(1064326156)
        Muxer = ResourceStrings.ne(1064326319)
        QualityLevel = ResourceStrings.ne(1064326196)
        VideoBitrate = 1000
        AudioBitrate = 224
    End Sub

    ''' <summary>
    ''' Same as ApplyStandardAltPreset except for VideoBitrate, 900 here against 800 there. It is
    ''' also the same as ApplyTvPreset except for VideoFilter and Tv's 750. In BuildCommandLine its
    ''' opening text differs from StandardAlt's.
    ''' </summary>
    Public Sub ApplyMobilePreset()
        VideoFormat = ResourceStrings.ne(1064327395)
        FrameSize = ResourceStrings.ne(1064326374)
        VideoFilter = ResourceStrings.ne(1064326338)
        AudioChannels = ResourceStrings.ne(1064326228)
        FrameRate = ResourceStrings.ne(1064326235)
        Muxer = ResourceStrings.ne(1064326176)
        QualityLevel = ResourceStrings.ne(1064326196)
        VideoBitrate = 900
        AudioBitrate = 128
    End Sub

    ''' <summary>
    ''' Uses the second AudioChannels key, which the Tablet, Large, Wide and Widescreen presets
    ''' share. It also has the lowest bitrates here, 512 video and 64 audio, which
    ''' ApplyPortablePreset uses too.
    ''' </summary>
    Public Sub ApplySmallPreset()
        VideoFormat = ResourceStrings.ne(1064327395)
        FrameSize = ResourceStrings.ne(1064326374)
        VideoFilter = ResourceStrings.ne(1064326329)
        AudioChannels = ResourceStrings.ne(1064326281)
        FrameRate = ResourceStrings.ne(1064326235)
        Muxer = ResourceStrings.ne(1064326176)
        QualityLevel = ResourceStrings.ne(1064326196)
        VideoBitrate = 512
        AudioBitrate = 64
    End Sub

    ''' <summary>
    ''' ApplyLargePreset and ApplyWidePreset set the same values apart from VideoBitrate: 950 for
    ''' Wide, 1000 here and 1500 for Large. BuildCommandLine gives all three, plus Small, the same
    ''' opening and closing text.
    ''' </summary>
    Public Sub ApplyTabletPreset()
        VideoFormat = ResourceStrings.ne(1064327395)
        FrameSize = ResourceStrings.ne(1064326374)
        VideoFilter = ResourceStrings.ne(1064326303)
        AudioChannels = ResourceStrings.ne(1064326281)
        FrameRate = ResourceStrings.ne(1064326235)
        Muxer = ResourceStrings.ne(1064326176)
        QualityLevel = ResourceStrings.ne(1064326196)
        VideoBitrate = 1000
        AudioBitrate = 128
    End Sub

    ''' <summary>
    ''' Only the 1500 video bitrate separates this from ApplyTabletPreset.
    ''' </summary>
    Public Sub ApplyLargePreset()
        VideoFormat = ResourceStrings.ne(1064327395)
        FrameSize = ResourceStrings.ne(1064326374)
        VideoFilter = ResourceStrings.ne(1064326303)
        AudioChannels = ResourceStrings.ne(1064326281)
        FrameRate = ResourceStrings.ne(1064326235)
        Muxer = ResourceStrings.ne(1064326176)
        QualityLevel = ResourceStrings.ne(1064326196)
        VideoBitrate = 1500
        AudioBitrate = 128
    End Sub

    ''' <summary>
    ''' Only the 950 video bitrate separates this from ApplyTabletPreset.
    ''' </summary>
    Public Sub ApplyWidePreset()
        VideoFormat = ResourceStrings.ne(1064327395)
        FrameSize = ResourceStrings.ne(1064326374)
        VideoFilter = ResourceStrings.ne(1064326303)
        AudioChannels = ResourceStrings.ne(1064326281)
        FrameRate = ResourceStrings.ne(1064326235)
        Muxer = ResourceStrings.ne(1064326176)
        QualityLevel = ResourceStrings.ne(1064326196)
        VideoBitrate = 950
        AudioBitrate = 128
    End Sub

    ''' <summary>
    ''' The only preset that assigns the Muxer key LoadDevices adds fifth. Its VideoFilter is shared
    ''' with ApplyTvPreset. BuildCommandLine gives it the Mobile and Desktop opening text but a
    ''' closing text of its own.
    ''' </summary>
    Public Sub ApplyPortablePreset()
        VideoFormat = ResourceStrings.ne(1064326511)
        FrameSize = ResourceStrings.ne(1064326374)
        VideoFilter = ResourceStrings.ne(1064326515)
        AudioChannels = ResourceStrings.ne(1064326228)
        FrameRate = ResourceStrings.ne(1064326156)
        Muxer = ResourceStrings.ne(1064326467)
        QualityLevel = ResourceStrings.ne(1064326196)
        VideoBitrate = 512
        AudioBitrate = 64
    End Sub

    ''' <summary>
    ''' Differs from ApplyPortablePreset in VideoFilter, Muxer and the bitrates, which are 2000 and
    ''' 128 here against 512 and 64. BuildCommandLine gives it its own closing text.
    ''' </summary>
    Public Sub ApplyDesktopPreset()
        VideoFormat = ResourceStrings.ne(1064326511)
        FrameSize = ResourceStrings.ne(1064326374)
        VideoFilter = ResourceStrings.ne(1064326204)
        AudioChannels = ResourceStrings.ne(1064326228)
        FrameRate = ResourceStrings.ne(1064326156)
        Muxer = ResourceStrings.ne(1064326176)
        QualityLevel = ResourceStrings.ne(1064326196)
        VideoBitrate = 2000
        AudioBitrate = 128
    End Sub

    ''' <summary>
    ''' Apart from VideoFormat and FrameSize it matches ApplyLowPreset. Its BuildCommandLine opening
    ''' text and its extension are its own.
    ''' </summary>
    Public Sub ApplyStandardAltPreset()
        VideoFormat = ResourceStrings.ne(1064327395)
        FrameSize = ResourceStrings.ne(1064326374)
        VideoFilter = ResourceStrings.ne(1064326338)
        AudioChannels = ResourceStrings.ne(1064326228)
        FrameRate = ResourceStrings.ne(1064326235)
        Muxer = ResourceStrings.ne(1064326176)
        QualityLevel = ResourceStrings.ne(1064326196)
        VideoBitrate = 800
        AudioBitrate = 128
    End Sub

    ''' <summary>
    ''' The only preset that sets QualityLevel to the first LoadContainers key; every other preset
    ''' method uses the second. Its FrameSize key is shared with ApplyThumbnailPreset.
    ''' </summary>
    Public Sub ApplyWidescreenPreset()
        VideoFormat = ResourceStrings.ne(1064327423)
        FrameSize = ResourceStrings.ne(1064326160)
        VideoFilter = ResourceStrings.ne(1064326329)
        AudioChannels = ResourceStrings.ne(1064326281)
        FrameRate = ResourceStrings.ne(1064326235)
        Muxer = ResourceStrings.ne(1064326176)
        QualityLevel = ResourceStrings.ne(1064329221)
        VideoBitrate = 750
        AudioBitrate = 64
    End Sub

    ''' <summary>
    ''' Matches ApplyMobilePreset except for VideoFilter, which it shares with ApplyPortablePreset,
    ''' and its 750 video bitrate.
    ''' </summary>
    Public Sub ApplyTvPreset()
        VideoFormat = ResourceStrings.ne(1064327395)
        FrameSize = ResourceStrings.ne(1064326374)
        VideoFilter = ResourceStrings.ne(1064326515)
        AudioChannels = ResourceStrings.ne(1064326228)
        FrameRate = ResourceStrings.ne(1064326235)
        Muxer = ResourceStrings.ne(1064326176)
        QualityLevel = ResourceStrings.ne(1064326196)
        VideoBitrate = 750
        AudioBitrate = 128
    End Sub

    ''' <summary>
    ''' All six collections are created before any loader runs, because each loader only calls Add
    ''' on its own collection. Calling this again replaces them with new collections rather than
    ''' appending, so entries never pile up, though any old reference keeps the old contents.
    ''' Afterwards they hold 30 formats, 7 audio codecs, 13 frame sizes, 8 devices, 2 containers and
    ''' 13 profiles, indexed from 1 in the order added.
    ''' </summary>
    Public Sub LoadCollections()
        SupportedFormats = New Collection()
        SupportedAudioCodecs = New Collection()
        SupportedFrameSizes = New Collection()
        SupportedDevices = New Collection()
        SupportedContainers = New Collection()
        SupportedProfiles = New Collection()
        LoadFormats()
        LoadAudioCodecs()
        LoadFrameSizes()
        LoadDevices()
        LoadContainers()
        LoadProfiles()
    End Sub

    ''' <summary>
    ''' Its two keys are the two QualityLevel values the preset methods assign: first
    ''' ApplyWidescreenPreset's, then the one every other preset uses.
    ''' </summary>
    Private Sub LoadContainers()
        SupportedContainers.Add(ResourceStrings.ne(1064329221))
        SupportedContainers.Add(ResourceStrings.ne(1064326196))
    End Sub

    ''' <summary>
    ''' Unlike the other lists, none of these keys is assigned to a field by the preset methods in
    ''' this module.
    ''' </summary>
    Private Sub LoadProfiles()
        SupportedProfiles.Add(ResourceStrings.ne(1064326487))
        SupportedProfiles.Add(ResourceStrings.ne(1064326492))
        SupportedProfiles.Add(ResourceStrings.ne(1064326437))
        SupportedProfiles.Add(ResourceStrings.ne(1064326442))
        SupportedProfiles.Add(ResourceStrings.ne(1064326451))
        SupportedProfiles.Add(ResourceStrings.ne(1064326456))
        SupportedProfiles.Add(ResourceStrings.ne(1064326401))
        SupportedProfiles.Add(ResourceStrings.ne(1064326423))
        SupportedProfiles.Add(ResourceStrings.ne(1064326429))
        SupportedProfiles.Add(ResourceStrings.ne(1064326627))
        SupportedProfiles.Add(ResourceStrings.ne(1064326633))
        SupportedProfiles.Add(ResourceStrings.ne(1064326655))
        SupportedProfiles.Add(ResourceStrings.ne(1064326597))
    End Sub

    ''' <summary>
    ''' Its 5th, 7th and 8th keys are the Muxer values the preset methods assign. They are
    ''' ApplyPortablePreset's key, the common key, and the key ApplyHighPreset and
    ''' ApplyPremiumPreset share.
    ''' </summary>
    Private Sub LoadDevices()
        SupportedDevices.Add(ResourceStrings.ne(1064326603))
        SupportedDevices.Add(ResourceStrings.ne(1064326623))
        SupportedDevices.Add(ResourceStrings.ne(1064326563))
        SupportedDevices.Add(ResourceStrings.ne(1064326583))
        SupportedDevices.Add(ResourceStrings.ne(1064326467))
        SupportedDevices.Add(ResourceStrings.ne(1064326587))
        SupportedDevices.Add(ResourceStrings.ne(1064326176))
        SupportedDevices.Add(ResourceStrings.ne(1064326319))
    End Sub

    ''' <summary>
    ''' None of the FrameSize keys the presets assign appears here. The 11th and 12th entries use
    ''' the two FrameRate keys instead.
    ''' </summary>
    Private Sub LoadFrameSizes()
        SupportedFrameSizes.Add(ResourceStrings.ne(1064326543))
        SupportedFrameSizes.Add(ResourceStrings.ne(1064326547))
        SupportedFrameSizes.Add(ResourceStrings.ne(1064323686))
        SupportedFrameSizes.Add(ResourceStrings.ne(1064323692))
        SupportedFrameSizes.Add(ResourceStrings.ne(1064323701))
        SupportedFrameSizes.Add(ResourceStrings.ne(1064323654))
        SupportedFrameSizes.Add(ResourceStrings.ne(1064323661))
        SupportedFrameSizes.Add(ResourceStrings.ne(1064323678))
        SupportedFrameSizes.Add(ResourceStrings.ne(1064323623))
        SupportedFrameSizes.Add(ResourceStrings.ne(1064323624))
        SupportedFrameSizes.Add(ResourceStrings.ne(1064326235))
        SupportedFrameSizes.Add(ResourceStrings.ne(1064326156))
        SupportedFrameSizes.Add(ResourceStrings.ne(1064323633))
    End Sub

    ''' <summary>
    ''' The 3rd and 7th entries reuse the two AudioChannels keys the preset methods assign.
    ''' </summary>
    Private Sub LoadAudioCodecs()
        SupportedAudioCodecs.Add(ResourceStrings.ne(1064323590))
        SupportedAudioCodecs.Add(ResourceStrings.ne(1064323596))
        SupportedAudioCodecs.Add(ResourceStrings.ne(1064326281))
        SupportedAudioCodecs.Add(ResourceStrings.ne(1064323602))
        SupportedAudioCodecs.Add(ResourceStrings.ne(1064323608))
        SupportedAudioCodecs.Add(ResourceStrings.ne(1064323823))
        SupportedAudioCodecs.Add(ResourceStrings.ne(1064326228))
    End Sub

    ''' <summary>
    ''' The first entry is the key BuildFilterArgument compares against. Six later entries reuse the
    ''' VideoFilter keys the preset methods assign, while none of their VideoFormat keys appears
    ''' here.
    ''' </summary>
    Private Sub LoadFormats()
        SupportedFormats.Add(ResourceStrings.ne(1064323826))
        SupportedFormats.Add(ResourceStrings.ne(1064323789))
        SupportedFormats.Add(ResourceStrings.ne(1064323804))
        SupportedFormats.Add(ResourceStrings.ne(1064323756))
        SupportedFormats.Add(ResourceStrings.ne(1064323772))
        SupportedFormats.Add(ResourceStrings.ne(1064326329))
        SupportedFormats.Add(ResourceStrings.ne(1064323724))
        SupportedFormats.Add(ResourceStrings.ne(1064323740))
        SupportedFormats.Add(ResourceStrings.ne(1064326515))
        SupportedFormats.Add(ResourceStrings.ne(1064323948))
        SupportedFormats.Add(ResourceStrings.ne(1064323964))
        SupportedFormats.Add(ResourceStrings.ne(1064323916))
        SupportedFormats.Add(ResourceStrings.ne(1064323932))
        SupportedFormats.Add(ResourceStrings.ne(1064323884))
        SupportedFormats.Add(ResourceStrings.ne(1064323900))
        SupportedFormats.Add(ResourceStrings.ne(1064323852))
        SupportedFormats.Add(ResourceStrings.ne(1064326338))
        SupportedFormats.Add(ResourceStrings.ne(1064323868))
        SupportedFormats.Add(ResourceStrings.ne(1064326303))
        SupportedFormats.Add(ResourceStrings.ne(1064324076))
        SupportedFormats.Add(ResourceStrings.ne(1064324092))
        SupportedFormats.Add(ResourceStrings.ne(1064324044))
        SupportedFormats.Add(ResourceStrings.ne(1064324060))
        SupportedFormats.Add(ResourceStrings.ne(1064326204))
        SupportedFormats.Add(ResourceStrings.ne(1064326212))
        SupportedFormats.Add(ResourceStrings.ne(1064324012))
        SupportedFormats.Add(ResourceStrings.ne(1064324028))
        SupportedFormats.Add(ResourceStrings.ne(1064323980))
        SupportedFormats.Add(ResourceStrings.ne(1064323996))
        SupportedFormats.Add(ResourceStrings.ne(1064323181))
    End Sub

    ''' <summary>
    ''' Compares SelectedPreset exactly, without upper-casing, and the first match wins. Case Else
    ''' returns the same value as the Mobile case and six other cases. Premium and High share an
    ''' extension, as do Standard and Compact.
    ''' </summary>
    Public Function GetOutputExtension() As String
        Select Case SelectedPreset
            Case ResourceStrings.ne(1064327231)
                Return ResourceStrings.ne(1064323195)
            Case ResourceStrings.ne(1064327173)
                Return ResourceStrings.ne(1064323150)
            Case ResourceStrings.ne(1064327179)
                Return ResourceStrings.ne(1064323157)
            Case ResourceStrings.ne(1064327199)
                Return ResourceStrings.ne(1064323157)
            Case ResourceStrings.ne(1064327395)
                Return ResourceStrings.ne(1064335652)
            Case ResourceStrings.ne(1064327401)
                Return ResourceStrings.ne(1064323160)
            Case ResourceStrings.ne(1064327423)
                Return ResourceStrings.ne(1064323119)
            Case ResourceStrings.ne(1064327530)
                Return ResourceStrings.ne(1064323122)
            Case ResourceStrings.ne(1064327549)
                Return ResourceStrings.ne(1064323129)
            Case ResourceStrings.ne(1064327365)
                Return ResourceStrings.ne(1064335652)
            Case ResourceStrings.ne(1064323084)
                Return ResourceStrings.ne(1064335652)
            Case ResourceStrings.ne(1064327385)
                Return ResourceStrings.ne(1064335652)
            Case ResourceStrings.ne(1064327340)
                Return ResourceStrings.ne(1064335652)
            Case ResourceStrings.ne(1064327345)
                Return ResourceStrings.ne(1064335652)
            Case ResourceStrings.ne(1064327303)
                Return ResourceStrings.ne(1064335652)
            Case ResourceStrings.ne(1064327309)
                Return ResourceStrings.ne(1064323101)
            Case ResourceStrings.ne(1064327325)
                Return ResourceStrings.ne(1064323101)
            ' BuildCommandLine returns String.Empty for this same key, so a caller gets an
            ' extension here but no command line.
            Case ResourceStrings.ne(1064327500)
                Return ResourceStrings.ne(1064323296)
            Case Else
                Return ResourceStrings.ne(1064335652)
        End Select
    End Function

    ''' <summary>
    ''' Upper-cases value with the current culture and maps it to display text; BuildCommandLine
    ''' runs VideoFormat and FrameSize through it. A Nothing value throws NullReferenceException at
    ''' ToUpper.
    ''' </summary>
    Public Function GetDisplayLabel(ByVal value As String) As String
        Dim label As String
        Select Case value.ToUpper()
            Case ResourceStrings.ne(1064323319)
                Return ResourceStrings.ne(1064323322)
            Case ResourceStrings.ne(1064323285)
                Return ResourceStrings.ne(1064323289)
            Case ResourceStrings.ne(1064323249)
                Return ResourceStrings.ne(1064323204)
            Case ResourceStrings.ne(1064323222)
                Return ResourceStrings.ne(1064323226)
            Case ResourceStrings.ne(1064326511)
                Return ResourceStrings.ne(1064323425)
            ' This case and the next return the same text, so two different inputs share one
            ' label.
            Case ResourceStrings.ne(1064323443)
                Return ResourceStrings.ne(1064323399)
            Case ResourceStrings.ne(1064327395)
                Return ResourceStrings.ne(1064323399)
            ' The key returned here is the one ApplyLowPreset stores as VideoFormat, so a label
            ' can equal another preset's raw field value.
            Case ResourceStrings.ne(1064323403)
                Return ResourceStrings.ne(1064326380)
            Case ResourceStrings.ne(1064323419)
                Return ResourceStrings.ne(1064323371)
            Case ResourceStrings.ne(1064326323)
                Return ResourceStrings.ne(1064323387)
            Case ResourceStrings.ne(1064326160)
                Return ResourceStrings.ne(1064323329)
            Case ResourceStrings.ne(1064326374)
                Return ResourceStrings.ne(1064323358)
            Case ResourceStrings.ne(1064323569)
                Return ResourceStrings.ne(1064323524)
            Case ResourceStrings.ne(1064326354)
                Return ResourceStrings.ne(1064323531)
            Case ResourceStrings.ne(1064326361)
                Return ResourceStrings.ne(1064323550)
            Case ResourceStrings.ne(1064327423)
                Return ResourceStrings.ne(1064323490)
            Case ResourceStrings.ne(1064327199)
                Return ResourceStrings.ne(1064323496)
            Case ResourceStrings.ne(1064327179)
                Return ResourceStrings.ne(1064323513)
            Case ResourceStrings.ne(1064326270)
                Return ResourceStrings.ne(1064323478)
            Case Else
                Return label
        End Select
    End Function

    ''' <summary>
    ''' Returns the filter option built from VideoFilter, or an empty string when filter equals the
    ''' fixed value tested below.
    ''' </summary>
    Public Function BuildFilterArgument(ByVal filter As String) As String
        ' Parsed as (filter = value) = False, which is true when filter differs from the value.
        ' The test uses the argument, but the result is built from the VideoFilter field. Every call
        ' in this module passes VideoFilter, so the two agree.
        If filter = ResourceStrings.ne(1064323826) = False Then
            ' Removes every occurrence of one resource string from VideoFilter before appending
            ' the result to the fixed prefix. Replace returns a new string, so the field itself
            ' keeps its value.
            Return ResourceStrings.ne(1064323484) + VideoFilter.Replace(ResourceStrings.ne(1064336927), String.Empty)
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' Every full case joins the same values in the same order with the same separators: the
    ''' VideoFormat label, VideoBitrate, the filter argument, FrameRate, AudioChannels, the
    ''' FrameSize label, Muxer, QualityLevel and AudioBitrate. Only the opening text and, for some
    ''' cases, the closing text vary. For example, after ApplyPreset selects High with no overrides,
    ''' the two bitrate slots carry 2000 and 448.
    ''' </summary>
    Public Function BuildCommandLine() As String
        Dim commandLine As String
        ' Compared exactly, in case order, so only the name as ApplyPreset stored it can match.
        Dim preset As String = SelectedPreset
        Select Case preset
            Case ResourceStrings.ne(1064327231)
                ' The opening text is unique to this case. The closing text is shared by every
                ' case except Small, Large, Wide, Tablet, Portable and Desktop.
                Return ResourceStrings.ne(1064324707) + GetDisplayLabel(VideoFormat) + ResourceStrings.ne(1064324730) + VideoBitrate.ToString() + ResourceStrings.ne(1064324686) + BuildFilterArgument(VideoFilter) + ResourceStrings.ne(1064324694) + FrameRate + ResourceStrings.ne(1064324701) + AudioChannels + ResourceStrings.ne(1064324653) + GetDisplayLabel(FrameSize) + ResourceStrings.ne(1064324669) + Muxer + ResourceStrings.ne(1064324609) + QualityLevel + ResourceStrings.ne(1064324629) + AudioBitrate.ToString() + ResourceStrings.ne(1064324633)
            Case ResourceStrings.ne(1064327173)
                Return ResourceStrings.ne(1064324845) + GetDisplayLabel(VideoFormat) + ResourceStrings.ne(1064324730) + VideoBitrate.ToString() + ResourceStrings.ne(1064324686) + BuildFilterArgument(VideoFilter) + ResourceStrings.ne(1064324694) + FrameRate + ResourceStrings.ne(1064324701) + AudioChannels + ResourceStrings.ne(1064324653) + GetDisplayLabel(FrameSize) + ResourceStrings.ne(1064324669) + Muxer + ResourceStrings.ne(1064324609) + QualityLevel + ResourceStrings.ne(1064324629) + AudioBitrate.ToString() + ResourceStrings.ne(1064324633)
            Case ResourceStrings.ne(1064327179)
                ' Premium and High build identical strings for identical field values, since their
                ' opening and closing texts match.
                Return ResourceStrings.ne(1064324804) + GetDisplayLabel(VideoFormat) + ResourceStrings.ne(1064324730) + VideoBitrate.ToString() + ResourceStrings.ne(1064324686) + BuildFilterArgument(VideoFilter) + ResourceStrings.ne(1064324694) + FrameRate + ResourceStrings.ne(1064324701) + AudioChannels + ResourceStrings.ne(1064324653) + GetDisplayLabel(FrameSize) + ResourceStrings.ne(1064324669) + Muxer + ResourceStrings.ne(1064324609) + QualityLevel + ResourceStrings.ne(1064324629) + AudioBitrate.ToString() + ResourceStrings.ne(1064324633)
            Case ResourceStrings.ne(1064327199)
                Return ResourceStrings.ne(1064324804) + GetDisplayLabel(VideoFormat) + ResourceStrings.ne(1064324730) + VideoBitrate.ToString() + ResourceStrings.ne(1064324686) + BuildFilterArgument(VideoFilter) + ResourceStrings.ne(1064324694) + FrameRate + ResourceStrings.ne(1064324701) + AudioChannels + ResourceStrings.ne(1064324653) + GetDisplayLabel(FrameSize) + ResourceStrings.ne(1064324669) + Muxer + ResourceStrings.ne(1064324609) + QualityLevel + ResourceStrings.ne(1064324629) + AudioBitrate.ToString() + ResourceStrings.ne(1064324633)
            Case ResourceStrings.ne(1064327395)
                ' Mobile, Portable and Desktop share this opening text, but only Mobile also uses
                ' the common closing text.
                Return ResourceStrings.ne(1064324820) + GetDisplayLabel(VideoFormat) + ResourceStrings.ne(1064324730) + VideoBitrate.ToString() + ResourceStrings.ne(1064324686) + BuildFilterArgument(VideoFilter) + ResourceStrings.ne(1064324694) + FrameRate + ResourceStrings.ne(1064324701) + AudioChannels + ResourceStrings.ne(1064324653) + GetDisplayLabel(FrameSize) + ResourceStrings.ne(1064324669) + Muxer + ResourceStrings.ne(1064324609) + QualityLevel + ResourceStrings.ne(1064324629) + AudioBitrate.ToString() + ResourceStrings.ne(1064324633)
            Case ResourceStrings.ne(1064327401)
                Return ResourceStrings.ne(1064324783) + GetDisplayLabel(VideoFormat) + ResourceStrings.ne(1064324730) + VideoBitrate.ToString() + ResourceStrings.ne(1064324686) + BuildFilterArgument(VideoFilter) + ResourceStrings.ne(1064324694) + FrameRate + ResourceStrings.ne(1064324701) + AudioChannels + ResourceStrings.ne(1064324653) + GetDisplayLabel(FrameSize) + ResourceStrings.ne(1064324669) + Muxer + ResourceStrings.ne(1064324609) + QualityLevel + ResourceStrings.ne(1064324629) + AudioBitrate.ToString() + ResourceStrings.ne(1064324633)
            Case ResourceStrings.ne(1064327423)
                Return ResourceStrings.ne(1064324742) + GetDisplayLabel(VideoFormat) + ResourceStrings.ne(1064324730) + VideoBitrate.ToString() + ResourceStrings.ne(1064324686) + BuildFilterArgument(VideoFilter) + ResourceStrings.ne(1064324694) + FrameRate + ResourceStrings.ne(1064324701) + AudioChannels + ResourceStrings.ne(1064324653) + GetDisplayLabel(FrameSize) + ResourceStrings.ne(1064324669) + Muxer + ResourceStrings.ne(1064324609) + QualityLevel + ResourceStrings.ne(1064324629) + AudioBitrate.ToString() + ResourceStrings.ne(1064324633)
            Case ResourceStrings.ne(1064327530)
                ' Short form that starts at the FrameSize label. It reads exactly the four fields
                ' ApplyThumbnailPreset sets, so values left over from an earlier preset never
                ' reach it.
                Return ResourceStrings.ne(1064324753) + GetDisplayLabel(FrameSize) + ResourceStrings.ne(1064324669) + Muxer + ResourceStrings.ne(1064324609) + QualityLevel + ResourceStrings.ne(1064324629) + AudioBitrate.ToString() + ResourceStrings.ne(1064324633)
            Case ResourceStrings.ne(1064327549)
                ' Same short form as the Thumbnail case with its own opening text; it reads only
                ' the four fields ApplyIconPreset sets.
                Return ResourceStrings.ne(1064324981) + GetDisplayLabel(FrameSize) + ResourceStrings.ne(1064324669) + Muxer + ResourceStrings.ne(1064324609) + QualityLevel + ResourceStrings.ne(1064324629) + AudioBitrate.ToString() + ResourceStrings.ne(1064324633)
            Case ResourceStrings.ne(1064327365)
                ' Small, Large, Wide and Tablet share both opening and closing text, so their
                ' strings differ only through field values such as VideoFilter and the bitrates.
                Return ResourceStrings.ne(1064324942) + GetDisplayLabel(VideoFormat) + ResourceStrings.ne(1064324730) + VideoBitrate.ToString() + ResourceStrings.ne(1064324686) + BuildFilterArgument(VideoFilter) + ResourceStrings.ne(1064324694) + FrameRate + ResourceStrings.ne(1064324701) + AudioChannels + ResourceStrings.ne(1064324653) + GetDisplayLabel(FrameSize) + ResourceStrings.ne(1064324669) + Muxer + ResourceStrings.ne(1064324609) + QualityLevel + ResourceStrings.ne(1064324629) + AudioBitrate.ToString() + ResourceStrings.ne(1064324902)
            Case ResourceStrings.ne(1064327368)
                Return ResourceStrings.ne(1064324942) + GetDisplayLabel(VideoFormat) + ResourceStrings.ne(1064324730) + VideoBitrate.ToString() + ResourceStrings.ne(1064324686) + BuildFilterArgument(VideoFilter) + ResourceStrings.ne(1064324694) + FrameRate + ResourceStrings.ne(1064324701) + AudioChannels + ResourceStrings.ne(1064324653) + GetDisplayLabel(FrameSize) + ResourceStrings.ne(1064324669) + Muxer + ResourceStrings.ne(1064324609) + QualityLevel + ResourceStrings.ne(1064324629) + AudioBitrate.ToString() + ResourceStrings.ne(1064324902)
            Case ResourceStrings.ne(1064327385)
                Return ResourceStrings.ne(1064324942) + GetDisplayLabel(VideoFormat) + ResourceStrings.ne(1064324730) + VideoBitrate.ToString() + ResourceStrings.ne(1064324686) + BuildFilterArgument(VideoFilter) + ResourceStrings.ne(1064324694) + FrameRate + ResourceStrings.ne(1064324701) + AudioChannels + ResourceStrings.ne(1064324653) + GetDisplayLabel(FrameSize) + ResourceStrings.ne(1064324669) + Muxer + ResourceStrings.ne(1064324609) + QualityLevel + ResourceStrings.ne(1064324629) + AudioBitrate.ToString() + ResourceStrings.ne(1064324902)
            Case ResourceStrings.ne(1064327340)
                Return ResourceStrings.ne(1064324942) + GetDisplayLabel(VideoFormat) + ResourceStrings.ne(1064324730) + VideoBitrate.ToString() + ResourceStrings.ne(1064324686) + BuildFilterArgument(VideoFilter) + ResourceStrings.ne(1064324694) + FrameRate + ResourceStrings.ne(1064324701) + AudioChannels + ResourceStrings.ne(1064324653) + GetDisplayLabel(FrameSize) + ResourceStrings.ne(1064324669) + Muxer + ResourceStrings.ne(1064324609) + QualityLevel + ResourceStrings.ne(1064324629) + AudioBitrate.ToString() + ResourceStrings.ne(1064324902)
            Case ResourceStrings.ne(1064327345)
                ' Portable has a closing text of its own; it is used nowhere else.
                Return ResourceStrings.ne(1064324820) + GetDisplayLabel(VideoFormat) + ResourceStrings.ne(1064324730) + VideoBitrate.ToString() + ResourceStrings.ne(1064324686) + BuildFilterArgument(VideoFilter) + ResourceStrings.ne(1064324694) + FrameRate + ResourceStrings.ne(1064324701) + AudioChannels + ResourceStrings.ne(1064324653) + GetDisplayLabel(FrameSize) + ResourceStrings.ne(1064324669) + Muxer + ResourceStrings.ne(1064324609) + QualityLevel + ResourceStrings.ne(1064324629) + AudioBitrate.ToString() + ResourceStrings.ne(1064324922)
            Case ResourceStrings.ne(1064327303)
                ' Desktop's closing text is also its own, distinct from Portable's and from the
                ' common one.
                Return ResourceStrings.ne(1064324820) + GetDisplayLabel(VideoFormat) + ResourceStrings.ne(1064324730) + VideoBitrate.ToString() + ResourceStrings.ne(1064324686) + BuildFilterArgument(VideoFilter) + ResourceStrings.ne(1064324694) + FrameRate + ResourceStrings.ne(1064324701) + AudioChannels + ResourceStrings.ne(1064324653) + GetDisplayLabel(FrameSize) + ResourceStrings.ne(1064324669) + Muxer + ResourceStrings.ne(1064324609) + QualityLevel + ResourceStrings.ne(1064324629) + AudioBitrate.ToString() + ResourceStrings.ne(1064324886)
            Case ResourceStrings.ne(1064327309)
                ' Standard and Compact each have their own opening text but use the common closing
                ' text.
                Return ResourceStrings.ne(1064325096) + GetDisplayLabel(VideoFormat) + ResourceStrings.ne(1064324730) + VideoBitrate.ToString() + ResourceStrings.ne(1064324686) + BuildFilterArgument(VideoFilter) + ResourceStrings.ne(1064324694) + FrameRate + ResourceStrings.ne(1064324701) + AudioChannels + ResourceStrings.ne(1064324653) + GetDisplayLabel(FrameSize) + ResourceStrings.ne(1064324669) + Muxer + ResourceStrings.ne(1064324609) + QualityLevel + ResourceStrings.ne(1064324629) + AudioBitrate.ToString() + ResourceStrings.ne(1064324633)
            Case ResourceStrings.ne(1064327325)
                Return ResourceStrings.ne(1064325065) + GetDisplayLabel(VideoFormat) + ResourceStrings.ne(1064324730) + VideoBitrate.ToString() + ResourceStrings.ne(1064324686) + BuildFilterArgument(VideoFilter) + ResourceStrings.ne(1064324694) + FrameRate + ResourceStrings.ne(1064324701) + AudioChannels + ResourceStrings.ne(1064324653) + GetDisplayLabel(FrameSize) + ResourceStrings.ne(1064324669) + Muxer + ResourceStrings.ne(1064324609) + QualityLevel + ResourceStrings.ne(1064324629) + AudioBitrate.ToString() + ResourceStrings.ne(1064324633)
            ' This key yields an empty command line, while GetOutputExtension still returns an
            ' extension for it.
            Case ResourceStrings.ne(1064327500)
                Return String.Empty
        End Select
        Return commandLine
    End Function

    ''' <summary>
    ''' Joins the raw fields without GetDisplayLabel or BuildFilterArgument, so VideoFormat,
    ''' VideoFilter and FrameSize appear as stored. The same separator string comes before
    ''' VideoBitrate and before AudioBitrate. With ApplySmallPreset's values and no overrides, the
    ''' two numbers come out as 512 and 64.
    ''' </summary>
    Public Function DescribeVideoSettings() As String
        Return ResourceStrings.ne(1064325047) + VideoFormat + ResourceStrings.ne(1064325049) + VideoBitrate.ToString() + ResourceStrings.ne(1064325007) + VideoFilter + ResourceStrings.ne(1064325009) + FrameSize + ResourceStrings.ne(1064325049) + AudioBitrate.ToString() + ResourceStrings.ne(1064324206)
    End Function

    ''' <summary>
    ''' Reads FrameSize, AudioBitrate and Muxer and reuses two separators from
    ''' DescribeVideoSettings. After ApplyHighPreset with no overrides, the number shown is 448.
    ''' </summary>
    Public Function DescribeAudioSettings() As String
        Return ResourceStrings.ne(1064324213) + FrameSize + ResourceStrings.ne(1064325049) + AudioBitrate.ToString() + ResourceStrings.ne(1064325007) + Muxer + ResourceStrings.ne(1064324164)
    End Function

    ''' <summary>
    ''' Applies the stored overrides for presetName onto the current fields without running a preset
    ''' method, changing SelectedPreset or calling AppPaths.WriteSetting. Fields with nothing stored keep their
    ''' current values. The keys, the empty-string test and the Val/CLng parsing mirror ApplyPreset,
    ''' so a change to one must be made in both.
    ''' </summary>
    Public Sub LoadSettingsFor(ByVal presetName As String)
        Dim audioBitrateValue As String
        Dim qualityValue As String
        Dim frameSizeValue As String
        Dim muxerValue As String
        Dim audioChannelsValue As String
        Dim videoBitrateValue As String
        ' The first two reads run in the declarations and the rest in assignments below. All nine
        ' finish before any field changes, so a read that throws leaves every field as it was.
        Dim videoFormatValue As String = AppPaths.ReadSetting(presetName + ResourceStrings.ne(1064326920), ResourceStrings.ne(1064326929), String.Empty)
        Dim frameRateValue As String
        Dim videoFilterValue As String = AppPaths.ReadSetting(presetName + ResourceStrings.ne(1064326920), ResourceStrings.ne(1064327150), String.Empty)
        audioChannelsValue = AppPaths.ReadSetting(presetName + ResourceStrings.ne(1064326920), ResourceStrings.ne(1064327166), String.Empty)
        frameRateValue = AppPaths.ReadSetting(presetName + ResourceStrings.ne(1064326920), ResourceStrings.ne(1064327116), String.Empty)
        videoBitrateValue = AppPaths.ReadSetting(presetName + ResourceStrings.ne(1064326920), ResourceStrings.ne(1064327135), String.Empty)
        frameSizeValue = AppPaths.ReadSetting(presetName + ResourceStrings.ne(1064326920), ResourceStrings.ne(1064327082), String.Empty)
        muxerValue = AppPaths.ReadSetting(presetName + ResourceStrings.ne(1064326920), ResourceStrings.ne(1064327099), String.Empty)
        qualityValue = AppPaths.ReadSetting(presetName + ResourceStrings.ne(1064326920), ResourceStrings.ne(1064327060), String.Empty)
        audioBitrateValue = AppPaths.ReadSetting(presetName + ResourceStrings.ne(1064326920), ResourceStrings.ne(1064326243), String.Empty)
        ' Calling this right after ApplyPreset for the same name leaves the fields unchanged if
        ' the stored values have not changed, since ApplyPreset already applied the same
        ' overrides.
        If videoFormatValue <> String.Empty Then
            VideoFormat = videoFormatValue
        End If
        If frameSizeValue <> String.Empty Then
            FrameSize = frameSizeValue
        End If
        If videoFilterValue <> String.Empty Then
            VideoFilter = videoFilterValue
        End If
        If audioChannelsValue <> String.Empty Then
            AudioChannels = audioChannelsValue
        End If
        If frameRateValue <> String.Empty Then
            FrameRate = frameRateValue
        End If
        If muxerValue <> String.Empty Then
            Muxer = muxerValue
        End If
        If qualityValue <> String.Empty Then
            QualityLevel = qualityValue
        End If
        If videoBitrateValue <> String.Empty Then
            ' Stored "1200 kbps" gives 1200, because Val skips spaces and stops at the letters.
            ' Text with no leading digits gives 0, which still replaces the bitrate because only
            ' empty text is skipped.
            VideoBitrate = CLng(Val(videoBitrateValue))
        End If
        If audioBitrateValue <> String.Empty Then
            ' As in ApplyPreset, "128.5" becomes 128 after CLng rounds half to even. A value
            ' beyond the Long range throws OverflowException, after the earlier fields have
            ' already been assigned.
            AudioBitrate = CLng(Val(audioBitrateValue))
        End If
    End Sub

End Module
