Module mdlGlobals

    ''BOX GENERATION VARS
    Public SkewedScreenshot As Bitmap
    ''' <summary>
    ''' Working bitmaps are module-level globals, so every generation step shares one copy of each.
    ''' </summary>
    Public BlankFront As Bitmap
    Public BlankLeftSide As Bitmap
    Public BlankRightSide As Bitmap
    Public FinalImage As Bitmap

    ''----------------------------------------------------------------
    ''Constants used for image operations

    ''prescale image 3x larger then shrink to preserve alpha channel while scaling
    Public Const PreCreateUpscale As Integer = 3

    ''Amount trying to shrink back the front for every image
    Public Const FrontShrinkStep As Integer = 8

    Public Const SideShrinkStep As Integer = 3
    Public Const ScreenshotShrinkStep As Integer = 6

    ''Box Thickness Range
    Public Const BoxThicknessMin As Integer = 5
    ''' <summary>
    ''' Thickness, 1 to 10, is mapped onto this range, a percentage of the box's width.
    ''' </summary>
    Public Const BoxThicknessMax As Integer = 25

    ''Side Darkness Range
    Public Const SideDarknessMin As Integer = 0
    ''' <summary>
    ''' SideDarkness, 0 to 10, is mapped onto this range, the alpha of the sides' shading.
    ''' </summary>
    Public Const SideDarknessMax As Integer = 90

End Module
