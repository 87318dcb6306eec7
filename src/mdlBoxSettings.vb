''' <summary>
''' Holds module-level state for every part of the rendered box: the top and bottom bands, the front
''' title, the middle background and screenshot with their color mask, the middle caption, the side
''' title, and the output image's size and background. SetDefaults fills all of it with a starting
''' design. It loads the background and screenshot bitmaps from files under AppPath and points the
''' options form's background picker at the same file. Until SetDefaults runs, the fields keep their
''' language defaults: Nothing for bitmaps and strings, zero, False, and empty colors.
''' </summary>
Module mdlBoxSettings

    '''' TOP SECTION
    Public TopSize As Integer
    Public TopBackCol As Color
    Public TopFontCol As Color

    '''' FRONT, MIDDLE SECTION
    'FRONT
    Public FrontTitleText As String
    ''' <summary>
    ''' SetDefaults sets this True and never assigns FrontTitleLogo, so the logo stays Nothing after
    ''' defaults.
    ''' </summary>
    Public FrontTitleIsText As Boolean
    Public FrontTitleFontName As String
    Public FrontTitleIsBold As Boolean
    Public FrontTitleIsItalic As Boolean
    Public FrontTitleIsUnderline As Boolean
    Public FrontTitleLogo As Bitmap
    ''' <summary>
    ''' Alignment fields hold one-letter codes; SetDefaults uses "L", "C" and "B" here and in the
    ''' middle and bottom groups.
    ''' </summary>
    Public FrontLogoAlign As String
    Public FrontLogoVertAlign As String
    Public FrontLogoMargin As Integer

    'MIDDLE
    Public BackgroundPic As Bitmap

    Public ScreenShot As Bitmap
    ''' <summary>
    ''' SetDefaults gives the screenshot a margin of 5, half the front logo's 10.
    ''' </summary>
    Public ScreenShotMargin As Integer

    ''' <summary>
    ''' One mask color is shared by both flags below, and SetDefaults turns both of them on.
    ''' </summary>
    Public MiddleMaskColor As Color
    Public ColorMaskBackground As Boolean
    Public ColorMaskScreenshot As Boolean

    ' ------ the small images on the bottom of the center of the box
    Public MiddleImage As Bitmap
    Public MiddleImageText As String
    Public MiddleImageFontName As String
    Public MiddleImageIsBold As Boolean
    Public MiddleImageIsItalic As Boolean
    Public MiddleImageIsUnderline As Boolean
    Public MiddleImageFontCol As Color
    Public MiddleImageIsText As Boolean
    Public MiddleImageAlign As String
    Public MiddleImageVertAlign As String
    Public MiddleImageMargin As Integer

    '''' BOTTOM SECTION
    Public BottomSize As Integer
    Public BottomFontCol As Color
    Public BottomBackCol As Color
    Public BottomTitleLogo As Bitmap
    Public BottomTitleText As String
    Public BottomTitleFontName As String
    Public BottomTitleIsBold As Boolean
    Public BottomTitleIsItalic As Boolean
    Public BottomTitleIsUnderline As Boolean
    Public BottomTitleIsText As Boolean
    Public BottomLogoAlign As String
    Public BottomLogoVertAlign As String
    Public BottomLogoMargin As Integer

    '''' SIDE SECTION
    Public Thickness As Integer
    Public SideDarkness As Integer

    'title, logo and text
    Public SideTitleLogo As Bitmap
    Public SideTitleText As String
    Public SideFontCol As Color
    Public SideTitleFontName As String
    Public SideTitleIsBold As Boolean
    Public SideTitleIsItalic As Boolean
    Public SideTitleIsUnderline As Boolean
    Public SideTitleIsText As Boolean
    Public SideLogoAlign As String

    '''' ADDITIONAL SECTION
    Public FinalImgWidth As Integer
    Public FinalImgHeight As Integer
    Public ShrinkingToRight As Boolean ''Shrinking to the right/left direction
    Public BackgroundColor As Color

    Public Sub SetDefaults()
        TopSize = 20
        TopBackCol = Color.FromArgb(224, 224, 224)
        TopFontCol = Color.FromArgb(0, 0, 160)

        ' Chr(13) & Chr(10) is a carriage return and line feed, so the default title spans two
        ' lines.
        FrontTitleText = "Virtual 3D" & Chr(13) & Chr(10) & "Software Box"
        FrontTitleIsText = True
        FrontTitleFontName = "Arial"
        FrontTitleIsBold = True
        FrontTitleIsItalic = False
        FrontTitleIsUnderline = False

        FrontLogoAlign = "L"
        FrontLogoVertAlign = "C"

        FrontLogoMargin = 10

        ' The same path literal appears on the next line, so keep both in step when changing the
        ' default background image.
        BackgroundPic = mdlGraphics.ImageFromFile(AppPath() & "Background Images\Default.jpg")
        frmBoxOptions.optMiddleBackgroundImg.SetFileName(AppPath() & "Background Images\Default.jpg")

        ' Unlike the background, no form control is told about the screenshot file here.
        ScreenShot = mdlGraphics.ImageFromFile(AppPath() & "screenshot.jpg")
        ScreenShotMargin = 5

        MiddleMaskColor = Color.FromArgb(63, 63, 170) 'Dark Blue
        ColorMaskBackground = True
        ColorMaskScreenshot = True

        MiddleImageIsText = True
        MiddleImageText = "> Create virtual boxes in minutes" & Chr(13) & Chr(10) & "> Simple Intuitive Interface" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Compatible with Windows 2000,NT,XP,Vista,7" & Chr(13) & Chr(10) & "Copyright (c) 2009 Northwind Labs"
        MiddleImageFontName = "Arial"
        MiddleImageIsBold = False
        MiddleImageIsItalic = False
        MiddleImageIsUnderline = False
        MiddleImageFontCol = Color.White
        MiddleImageAlign = "L"
        MiddleImageVertAlign = "B"
        MiddleImageMargin = 5

        BottomSize = 12
        BottomFontCol = Color.Black
        BottomBackCol = Color.FromArgb(192, 192, 192)
        BottomTitleText = "www.northwindlabs.example"
        BottomTitleIsText = True
        BottomTitleFontName = "Arial"
        BottomTitleIsBold = False
        BottomTitleIsItalic = False
        BottomTitleIsUnderline = False
        BottomLogoAlign = "C"
        BottomLogoVertAlign = "C"
        BottomLogoMargin = 5

        ' Full Edit's scales, 1 to 10 and 0 to 10; mdlGlobals gives the ranges they map onto.
        Thickness = 6
        SideDarkness = 5

        SideTitleText = "Virtual 3D Software Box"
        SideTitleFontName = "Arial"
        SideFontCol = Color.White
        SideTitleIsBold = False
        SideTitleIsItalic = False
        SideTitleIsUnderline = False
        SideTitleIsText = True
        SideLogoAlign = "C"

        ' The default output is 300 wide by 400 high, a portrait image.
        FinalImgWidth = 300
        FinalImgHeight = 400
        ShrinkingToRight = True

        BackgroundColor = Color.White
    End Sub
End Module
