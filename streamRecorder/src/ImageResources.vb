Namespace Global

    ''' <summary>
    ''' Stand-in for the program's images, which are not part of these sources. Every member
    ''' returns a new blank (transparent) bitmap, of the size its name gives or of the control
    ''' that shows it; callers may change or dispose what they get.
    ''' </summary>
    Public NotInheritable Class ImageResources
        Private Sub New()
        End Sub

        Private Shared Function Blank(ByVal width As Integer, ByVal height As Integer) As Bitmap
            Return New Bitmap(width, height)
        End Function

        ' Sizes taken from the names.
        Public Shared ReadOnly Property Add_Blue_16x16() As Image
            Get
                Return Blank(16, 16)
            End Get
        End Property

        Public Shared ReadOnly Property Application_24x24() As Image
            Get
                Return Blank(24, 24)
            End Get
        End Property

        Public Shared ReadOnly Property Cut_16x16() As Image
            Get
                Return Blank(16, 16)
            End Get
        End Property

        Public Shared ReadOnly Property DeleteFormatting_16x16() As Image
            Get
                Return Blank(16, 16)
            End Get
        End Property

        Public Shared ReadOnly Property Delete_16x16() As Image
            Get
                Return Blank(16, 16)
            End Get
        End Property

        Public Shared ReadOnly Property DoNotFragmentDeclaration_16x16() As Image
            Get
                Return Blank(16, 16)
            End Get
        End Property

        Public Shared ReadOnly Property EditModel_Delete_16x16() As Image
            Get
                Return Blank(16, 16)
            End Get
        End Property

        Public Shared ReadOnly Property FilterDesigner_Image_16x16() As Image
            Get
                Return Blank(16, 16)
            End Get
        End Property

        Public Shared ReadOnly Property MakeCall_16x16() As Image
            Get
                Return Blank(16, 16)
            End Get
        End Property

        Public Shared ReadOnly Property NewColumn_16x16() As Image
            Get
                Return Blank(16, 16)
            End Get
        End Property

        Public Shared ReadOnly Property Paste_16x16() As Image
            Get
                Return Blank(16, 16)
            End Get
        End Property

        Public Shared ReadOnly Property Rename_16x16() As Image
            Get
                Return Blank(16, 16)
            End Get
        End Property

        Public Shared ReadOnly Property Start_24x24() As Image
            Get
                Return Blank(24, 24)
            End Get
        End Property

        Public Shared ReadOnly Property download_22x22() As Image
            Get
                Return Blank(22, 22)
            End Get
        End Property

        ' Sizes taken from where the image is shown.
        ' The ribbon's application button.
        Public Shared ReadOnly Property IconPrimary1_322074() As Image
            Get
                Return Blank(32, 32)
            End Get
        End Property

        ' A nav bar group's small image.
        Public Shared ReadOnly Property Templates_Small() As Image
            Get
                Return Blank(16, 16)
            End Get
        End Property

        ' The play/stop picture.
        Public Shared ReadOnly Property StopIcon() As Image
            Get
                Return Blank(16, 16)
            End Get
        End Property

        Public Shared ReadOnly Property PlayIcon() As Image
            Get
                Return Blank(16, 16)
            End Get
        End Property

        ' The placeholder covers that main scales to 240x172, the cover size.
        Public Shared ReadOnly Property PaintBuffer() As Bitmap
            Get
                Return Blank(240, 172)
            End Get
        End Property

        Public Shared ReadOnly Property PaintBuffer2() As Bitmap
            Get
                Return Blank(240, 172)
            End Get
        End Property

        ' recordSchedule's 16x16 pictures.
        Public Shared ReadOnly Property _1() As Image
            Get
                Return Blank(16, 16)
            End Get
        End Property

        ' recordSchedule's 104x44 button.
        Public Shared ReadOnly Property download() As Image
            Get
                Return Blank(32, 32)
            End Get
        End Property

        ' The 48x48 logos of recordSchedule, updateXML and settings.
        Public Shared ReadOnly Property documentCovCordion() As Image
            Get
                Return Blank(48, 48)
            End Get
        End Property

        Public Shared ReadOnly Property update() As Image
            Get
                Return Blank(48, 48)
            End Get
        End Property

        Public Shared ReadOnly Property settings() As Image
            Get
                Return Blank(48, 48)
            End Get
        End Property
    End Class

End Namespace
