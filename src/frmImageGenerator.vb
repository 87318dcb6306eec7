' Renders a box-style picture. A flat layout with a front panel between two side panels is painted
' from mdlBoxSettings at an enlarged scale and decorated with a skewed screenshot, images or
' rendered text. It is then folded into perspective by cutting panels into vertical strips that
' grow shorter toward one edge. GenerateBlanks drives the sequence: it prepares SmallScreenshot,
' calls GenerateSkewedScreenshot (which consumes and disposes it), folds a side and the front with
' ShrinkToLeft and ShrinkToRight, and scales the joined result into FinalImage. Every strip those
' two functions draw calls UpdateProgress, so the progress maximum set in GenerateBlanks counts
' strips. Loading the form runs the job once, calls frmMain.RefreshBoxImage and closes.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Public Class frmImageGenerator

    ''' <summary>
    ''' Screenshot already resized to the front panel's size. GenerateBlanks sets it and
    ''' GenerateSkewedScreenshot disposes it once it has been warped, so it has to be resized again
    ''' before each run that uses it.
    ''' </summary>
    Private SmallScreenshot As Bitmap

    ''' <summary>
    ''' Builds FinalImage in stages. It paints a banded background across the front and both sides
    ''' and cuts it into three blank panels. It draws the screenshot, middle image, front title,
    ''' bottom title and side title onto them, then darkens the side that will be shown. Finally it
    ''' folds the panels with the shrink functions and scales the result down. All work happens at
    ''' the final size multiplied by PreCreateUpscale, so the last scaling step divides that factor
    ''' out again.
    ''' </summary>
    Sub GenerateBlanks()
        Dim myThickness As Double
        Dim mySideDarkness As Double
        Dim SourceRec As Rectangle
        Dim DrawRec As Rectangle
        Dim SideWidth As Integer
        Dim FrontWidth As Integer
        Dim Height As Integer
        Dim Graph As Graphics
        Dim LogoWidth As Integer
        Dim LogoHeight As Integer
        Dim DrawWidth As Integer
        Dim DrawHeight As Integer
        Dim MiddleHeight As Integer
        Dim TopHeight As Integer
        Dim PaintBrush As SolidBrush
        Dim PicToDraw As Bitmap
        Dim FullBox As Bitmap
        Dim TempBitmap As Bitmap
        Dim SideImage As Bitmap
        Dim Xpos As Integer
        Dim Ypos As Integer
        Dim ProportionFront As Double
        Dim AlignedXpos As Integer
        Dim AlignedYpos As Integer

        ' Both settings pass through AdjustValueToMinMax with the ranges 1–10 and 0–10 and the
        ' program's limits. The thickness result is then used as a percentage of the width, and
        ' the darkness result as an alpha value, which Color.FromArgb accepts only from 0 to 255.
        myThickness = AdjustValueToMinMax(mdlBoxSettings.Thickness, 1, 10, BoxThicknessMin, BoxThicknessMax)
        mySideDarkness = AdjustValueToMinMax(mdlBoxSettings.SideDarkness, 0, 10, SideDarknessMin, SideDarknessMax)
        ' Example with an upscaled width of 800 and myThickness 20: SideWidth is CInt(800 × 0.2) =
        ' 160 and FrontWidth is 640. The front plus one side always equals the upscaled width,
        ' while the flat layout below holds two sides.
        SideWidth = CInt(mdlBoxSettings.FinalImgWidth * PreCreateUpscale * (myThickness / 100))
        FrontWidth = mdlBoxSettings.FinalImgWidth * PreCreateUpscale - SideWidth
        Height = mdlBoxSettings.FinalImgHeight * PreCreateUpscale

        ' Update the progress bar
        ProgressBar1.Maximum = (FrontWidth / FrontShrinkStep) + (SideWidth / SideShrinkStep)

        ' The screenshot is resized to the whole front panel before it is warped, and its strips
        ' in GenerateSkewedScreenshot add to the progress count.
        If Not (mdlBoxSettings.ScreenShot Is Nothing) Then
            SmallScreenshot = ResizeImage(mdlBoxSettings.ScreenShot, FrontWidth, Height)
            ProgressBar1.Maximum = ProgressBar1.Maximum + (SmallScreenshot.Width / ScreenshotShrinkStep)
        End If

        ' The flat layout is side, front and side wide. Its upper half gets TopBackCol and its
        ' lower half BottomBackCol, split at Height \ 2 with integer division.
        FullBox = New Bitmap(CInt(FrontWidth + (2 * SideWidth)), Height, PixelFormat.Format32bppArgb)
        Graph = Graphics.FromImage(FullBox)
        PaintBrush = New SolidBrush(mdlBoxSettings.TopBackCol)
        Graph.FillRectangle(PaintBrush, 0, 0, FullBox.Width, FullBox.Height \ 2)
        PaintBrush.Dispose()
        PaintBrush = New SolidBrush(mdlBoxSettings.BottomBackCol)
        Graph.FillRectangle(PaintBrush, 0, FullBox.Height \ 2, FullBox.Width, (FullBox.Height \ 2) + 5)
        PaintBrush.Dispose()
        ' Band heights are percentages of the full height. Example with height 1000, TopSize 20
        ' and BottomSize 15: MiddleHeight is 650 and TopHeight is 200, leaving 150 for the bottom
        ' band. Later code derives the bottom band as the remainder rather than from BottomSize.
        MiddleHeight = CInt(((100 - mdlBoxSettings.TopSize - mdlBoxSettings.BottomSize) / 100) * FullBox.Height)
        TopHeight = CInt((mdlBoxSettings.TopSize / 100) * FullBox.Height)

        ' The background picture is stretched, without keeping its aspect ratio, to the full
        ' layout width and the middle band height. It therefore continues across both sides as
        ' well as the front.
        If Not (mdlBoxSettings.BackgroundPic Is Nothing) Then
            Dim TempImage As Bitmap

            TempImage = New Bitmap(FullBox.Width, MiddleHeight, PixelFormat.Format32bppArgb)
            SourceRec = New Rectangle(0, 0, mdlBoxSettings.BackgroundPic.Width, mdlBoxSettings.BackgroundPic.Height)
            DrawRec = New Rectangle(0, 0, TempImage.Width, TempImage.Height)

            Graph.Dispose()
            Graph = Graphics.FromImage(TempImage)
            Graph.InterpolationMode = InterpolationMode.HighQualityBicubic
            Graph.SmoothingMode = SmoothingMode.HighQuality
            Graph.DrawImage(mdlBoxSettings.BackgroundPic, DrawRec, SourceRec, GraphicsUnit.Pixel)

            ' When enabled, the mask is applied to the stretched band before the band is copied
            ' into the layout at y = TopHeight.
            If mdlBoxSettings.ColorMaskBackground = True Then
                TempImage = ApplyColorMask(TempImage, mdlBoxSettings.MiddleMaskColor)
            End If

            Graph.Dispose()
            Graph = Graphics.FromImage(FullBox)
            Graph.DrawImage(TempImage, 0, TopHeight)
            Graph.Dispose()
            TempImage.Dispose()
        End If

        ' The three panels are cut from the layout: columns 0 to SideWidth for the left side, the
        ' next FrontWidth columns for the front, and the last SideWidth columns for the right
        ' side. They are stored in variables not declared in this method, so they remain after it
        ' returns.
        BlankLeftSide = New Bitmap(SideWidth, FullBox.Height, PixelFormat.Format32bppArgb)
        SourceRec = New Rectangle(0, 0, SideWidth, FullBox.Height)
        DrawRec = New Rectangle(0, 0, SideWidth, FullBox.Height)
        Graph = Graphics.FromImage(BlankLeftSide)

        Graph.InterpolationMode = InterpolationMode.HighQualityBicubic
        Graph.SmoothingMode = SmoothingMode.HighQuality
        Graph.DrawImage(FullBox, DrawRec, SourceRec, GraphicsUnit.Pixel)
        Graph.Dispose()

        BlankFront = New Bitmap(FrontWidth, FullBox.Height, PixelFormat.Format32bppArgb)
        SourceRec = New Rectangle(SideWidth, 0, FrontWidth, FullBox.Height)
        DrawRec = New Rectangle(0, 0, FrontWidth, FullBox.Height)
        Graph = Graphics.FromImage(BlankFront)

        Graph.InterpolationMode = InterpolationMode.HighQualityBicubic
        Graph.SmoothingMode = SmoothingMode.HighQuality
        Graph.DrawImage(FullBox, DrawRec, SourceRec, GraphicsUnit.Pixel)
        Graph.Dispose()

        BlankRightSide = New Bitmap(SideWidth, FullBox.Height, PixelFormat.Format32bppArgb)
        ' With a layout 960 wide and SideWidth 160, the right side is copied from x = 800 to the
        ' edge.
        SourceRec = New Rectangle(FullBox.Width - SideWidth, 0, SideWidth, FullBox.Height)
        DrawRec = New Rectangle(0, 0, SideWidth, FullBox.Height)
        Graph = Graphics.FromImage(BlankRightSide)

        Graph.InterpolationMode = InterpolationMode.HighQualityBicubic
        Graph.SmoothingMode = SmoothingMode.HighQuality
        Graph.DrawImage(FullBox, DrawRec, SourceRec, GraphicsUnit.Pixel)
        Graph.Dispose()
        FullBox.Dispose()

        ' Must run after the panels are cut and after SmallScreenshot is resized above. It
        ' replaces SkewedScreenshot, or clears it when there is no screenshot.
        GenerateSkewedScreenshot()

        If Not (SkewedScreenshot Is Nothing) Then

            ' With masking on, the masked copy is a separate bitmap that is disposed after
            ' drawing. Otherwise SkewedScreenshot itself is drawn and kept.
            If mdlBoxSettings.ColorMaskScreenshot Then
                PicToDraw = ApplyColorMask(SkewedScreenshot, mdlBoxSettings.MiddleMaskColor)
            Else
                PicToDraw = SkewedScreenshot
            End If

            ' Fits the image inside a box reduced by the margin on both sides while keeping its
            ' aspect ratio: the width is tried first, and the height limits it if the result is
            ' too tall. Example with front 640, MiddleHeight 650, margin 5 and a 400 × 300 image:
            ' the box is 576 × 585 and the ratio 1.333. The height 432 fits, so 576 × 432 is
            ' drawn.
            LogoWidth = CInt(((100 - mdlBoxSettings.ScreenShotMargin * 2) / 100) * BlankFront.Width)
            LogoHeight = CInt(((100 - mdlBoxSettings.ScreenShotMargin * 2) / 100) * MiddleHeight)
            ProportionFront = PicToDraw.Width / PicToDraw.Height

            DrawWidth = LogoWidth
            DrawHeight = CInt(DrawWidth / ProportionFront)

            'Check to see if Logo fits HEIGHT of logo, Width will be CHANGED to fit
            If DrawHeight > LogoHeight Then
                DrawHeight = LogoHeight
                DrawWidth = CInt(DrawHeight * ProportionFront)
            End If

            ' The screenshot is always centred in the middle band; its margin affects only its
            ' size.
            Xpos = CInt((BlankFront.Width - DrawWidth) / 2)
            Ypos = CInt(TopHeight + ((MiddleHeight - DrawHeight) / 2))

            ' The whole source image is scaled into the fitted rectangle with bicubic
            ' interpolation.
            SourceRec = New Rectangle(0, 0, PicToDraw.Width, PicToDraw.Height)
            DrawRec = New Rectangle(Xpos, Ypos, DrawWidth, DrawHeight)
            Graph = Graphics.FromImage(BlankFront)

            Graph.InterpolationMode = InterpolationMode.HighQualityBicubic
            Graph.SmoothingMode = SmoothingMode.HighQuality
            Graph.DrawImage(PicToDraw, DrawRec, SourceRec, GraphicsUnit.Pixel)
            Graph.Dispose()

            If mdlBoxSettings.ColorMaskScreenshot Then
                PicToDraw.Dispose()
            End If

        End If

        ' Text is rendered to a bitmap at the full upscaled size and then fitted like a picture. A
        ' rendered bitmap is disposed after drawing, while a picture taken from the settings is
        ' not disposed here.
        If mdlBoxSettings.MiddleImageIsText Then
            PicToDraw = TextToImage(mdlBoxSettings.MiddleImageText, _
                                mdlBoxSettings.MiddleImageFontName, _
                                mdlBoxSettings.MiddleImageIsBold, _
                                mdlBoxSettings.MiddleImageIsItalic, _
                                mdlBoxSettings.MiddleImageIsUnderline, _
                                mdlBoxSettings.MiddleImageFontCol, _
                                mdlBoxSettings.MiddleImageAlign, _
                                mdlBoxSettings.FinalImgWidth * PreCreateUpscale, _
                                mdlBoxSettings.FinalImgHeight * PreCreateUpscale)
        Else
            PicToDraw = mdlBoxSettings.MiddleImage
        End If

        If Not (PicToDraw Is Nothing) Then

            ' Same fitting as the screenshot, but with MiddleImageMargin, and the result can be
            ' aligned instead of always centred.
            LogoWidth = CInt(((100 - mdlBoxSettings.MiddleImageMargin * 2) / 100) * BlankFront.Width)
            LogoHeight = CInt(((100 - mdlBoxSettings.MiddleImageMargin * 2) / 100) * MiddleHeight)
            ProportionFront = PicToDraw.Width / PicToDraw.Height

            DrawWidth = LogoWidth
            DrawHeight = CInt(DrawWidth / ProportionFront)

            'Check to see if Logo fits HEIGHT of logo, Width will be CHANGED to fit
            If DrawHeight > LogoHeight Then
                DrawHeight = LogoHeight
                DrawWidth = CInt(DrawHeight * ProportionFront)
            End If

            ' Horizontal placement: "L" sits one margin in from the left, "C" centres, and any
            ' other value aligns right, one margin in from the right edge. The margin is a
            ' percentage of the panel width.
            If mdlBoxSettings.MiddleImageAlign = "L" Then
                AlignedXpos = CInt((mdlBoxSettings.MiddleImageMargin / 100) * BlankFront.Width)
            ElseIf mdlBoxSettings.MiddleImageAlign = "C" Then
                AlignedXpos = CInt((BlankFront.Width - DrawWidth) / 2)
            Else ' "R" Right align
                AlignedXpos = BlankFront.Width - (mdlBoxSettings.MiddleImageMargin / 100 * BlankFront.Width) - DrawWidth
            End If

            ' Vertical placement stays inside the middle band: "T" is one margin below TopHeight,
            ' "C" is centred in the band, and any other value is one margin above the band's
            ' bottom. The margin here is a percentage of MiddleHeight, not of the whole panel.
            If mdlBoxSettings.MiddleImageVertAlign = "T" Then
                AlignedYpos = CInt(TopHeight + (mdlBoxSettings.MiddleImageMargin / 100 * MiddleHeight))
            ElseIf mdlBoxSettings.MiddleImageVertAlign = "C" Then
                AlignedYpos = CInt(TopHeight + ((MiddleHeight - DrawHeight) / 2))
            Else 'B Bottom Align
                AlignedYpos = CInt(TopHeight + MiddleHeight - (mdlBoxSettings.MiddleImageMargin / 100 * MiddleHeight) - DrawHeight)
            End If

            SourceRec = New Rectangle(0, 0, PicToDraw.Width, PicToDraw.Height)
            DrawRec = New Rectangle(AlignedXpos, AlignedYpos, DrawWidth, DrawHeight)

            Graph = Graphics.FromImage(BlankFront)

            Graph.InterpolationMode = InterpolationMode.HighQualityBicubic
            Graph.SmoothingMode = SmoothingMode.HighQuality
            Graph.DrawImage(PicToDraw, DrawRec, SourceRec, GraphicsUnit.Pixel)
            Graph.Dispose()

            If mdlBoxSettings.MiddleImageIsText = True Then
                PicToDraw.Dispose()
            End If

        End If

        ' The front title goes in the top band. It uses the same fitting and alignment as the
        ' middle image, but heights and offsets use TopHeight and start at y = 0. Rendered text
        ' uses TopFontCol and FrontLogoAlign.
        If mdlBoxSettings.FrontTitleIsText Then
            PicToDraw = TextToImage(mdlBoxSettings.FrontTitleText, _
                                mdlBoxSettings.FrontTitleFontName, _
                                mdlBoxSettings.FrontTitleIsBold, _
                                mdlBoxSettings.FrontTitleIsItalic, _
                                mdlBoxSettings.FrontTitleIsUnderline, _
                                mdlBoxSettings.TopFontCol, _
                                mdlBoxSettings.FrontLogoAlign, _
                                mdlBoxSettings.FinalImgWidth * PreCreateUpscale, _
                                mdlBoxSettings.FinalImgHeight * PreCreateUpscale)
        Else
            PicToDraw = mdlBoxSettings.FrontTitleLogo
        End If

        If Not (PicToDraw Is Nothing) Then

            LogoWidth = CInt(((100 - mdlBoxSettings.FrontLogoMargin * 2) / 100) * BlankFront.Width)
            LogoHeight = CInt(((100 - mdlBoxSettings.FrontLogoMargin * 2) / 100) * TopHeight)
            ProportionFront = PicToDraw.Width / PicToDraw.Height

            DrawWidth = LogoWidth
            DrawHeight = CInt(DrawWidth / ProportionFront)

            'Check to see if Logo fits HEIGHT of logo, Width will be CHANGED to fit
            If DrawHeight > LogoHeight Then
                DrawHeight = LogoHeight
                DrawWidth = CInt(DrawHeight * ProportionFront)
            End If

            If mdlBoxSettings.FrontLogoAlign = "L" Then
                AlignedXpos = CInt((mdlBoxSettings.FrontLogoMargin / 100) * BlankFront.Width)
            ElseIf mdlBoxSettings.FrontLogoAlign = "C" Then
                AlignedXpos = CInt((BlankFront.Width - DrawWidth) / 2)
            Else
                AlignedXpos = BlankFront.Width - (mdlBoxSettings.FrontLogoMargin / 100 * BlankFront.Width) - DrawWidth
            End If

            ' Example with TopHeight 200, margin 5 and a drawn height of 100: "T" gives y 10, "C"
            ' gives 50 and any other value gives 200 − 10 − 100 = 90.
            If mdlBoxSettings.FrontLogoVertAlign = "T" Then
                AlignedYpos = CInt(mdlBoxSettings.FrontLogoMargin / 100 * TopHeight)
            ElseIf mdlBoxSettings.FrontLogoVertAlign = "C" Then
                AlignedYpos = CInt((TopHeight - DrawHeight) / 2)
            Else
                AlignedYpos = CInt(TopHeight - (mdlBoxSettings.FrontLogoMargin / 100 * TopHeight) - DrawHeight)
            End If

            SourceRec = New Rectangle(0, 0, PicToDraw.Width, PicToDraw.Height)
            DrawRec = New Rectangle(AlignedXpos, AlignedYpos, DrawWidth, DrawHeight)

            Graph = Graphics.FromImage(BlankFront)
            Graph.InterpolationMode = InterpolationMode.HighQualityBicubic
            Graph.SmoothingMode = SmoothingMode.HighQuality
            Graph.DrawImage(PicToDraw, DrawRec, SourceRec, GraphicsUnit.Pixel)
            Graph.Dispose()

            If mdlBoxSettings.FrontTitleIsText = True Then
                PicToDraw.Dispose()
            End If

        End If

        ' The bottom title goes in the band below the middle. That band's height is whatever
        ' remains after TopHeight and MiddleHeight, so rounding in those two is absorbed here.
        If mdlBoxSettings.BottomTitleIsText Then
            PicToDraw = TextToImage(mdlBoxSettings.BottomTitleText, _
                                mdlBoxSettings.BottomTitleFontName, _
                                mdlBoxSettings.BottomTitleIsBold, _
                                mdlBoxSettings.BottomTitleIsItalic, _
                                mdlBoxSettings.BottomTitleIsUnderline, _
                                mdlBoxSettings.BottomFontCol, _
                                mdlBoxSettings.BottomLogoAlign, _
                                mdlBoxSettings.FinalImgWidth * PreCreateUpscale, _
                                mdlBoxSettings.FinalImgHeight * PreCreateUpscale)
        Else
            PicToDraw = mdlBoxSettings.BottomTitleLogo
        End If

        If Not (PicToDraw Is Nothing) Then

            LogoWidth = CInt(((100 - mdlBoxSettings.BottomLogoMargin * 2) / 100) * BlankFront.Width)
            ' With a 1000-high panel, TopHeight 200, MiddleHeight 650 and margin 10, the bottom
            ' box is 80% of 150, so 120 pixels high.
            LogoHeight = CInt(((100 - mdlBoxSettings.BottomLogoMargin * 2) / 100) * (BlankFront.Height - MiddleHeight - TopHeight))
            ProportionFront = PicToDraw.Width / PicToDraw.Height

            DrawWidth = LogoWidth
            DrawHeight = CInt(DrawWidth / ProportionFront)

            'Check to see if Logo fits HEIGHT of logo, Width will be CHANGED to fit
            If DrawHeight > LogoHeight Then
                DrawHeight = LogoHeight
                DrawWidth = CInt(DrawHeight * ProportionFront)
            End If

            If mdlBoxSettings.BottomLogoAlign = "L" Then
                AlignedXpos = CInt((mdlBoxSettings.BottomLogoMargin / 100) * BlankFront.Width)
            ElseIf mdlBoxSettings.BottomLogoAlign = "C" Then
                AlignedXpos = CInt((BlankFront.Width - DrawWidth) / 2)
            Else
                AlignedXpos = BlankFront.Width - (mdlBoxSettings.BottomLogoMargin / 100 * BlankFront.Width) - DrawWidth
            End If

            ' Offsets for "T" and "C" are measured from TopHeight + MiddleHeight, the top of the
            ' bottom band. The remaining case is measured up from the panel's lower edge.
            If mdlBoxSettings.BottomLogoVertAlign = "T" Then
                AlignedYpos = CInt(TopHeight + MiddleHeight + mdlBoxSettings.BottomLogoMargin / 100 * (BlankFront.Height - MiddleHeight - TopHeight))
            ElseIf mdlBoxSettings.BottomLogoVertAlign = "C" Then
                AlignedYpos = CInt(TopHeight + MiddleHeight + ((BlankFront.Height - TopHeight - MiddleHeight - DrawHeight) / 2))
            Else
                AlignedYpos = CInt(BlankFront.Height - mdlBoxSettings.BottomLogoMargin / 100 * (BlankFront.Height - MiddleHeight - TopHeight) - DrawHeight)
            End If

            SourceRec = New Rectangle(0, 0, PicToDraw.Width, PicToDraw.Height)
            DrawRec = New Rectangle(AlignedXpos, AlignedYpos, DrawWidth, DrawHeight)

            Graph = Graphics.FromImage(BlankFront)
            Graph.InterpolationMode = InterpolationMode.HighQualityBicubic
            Graph.SmoothingMode = SmoothingMode.HighQuality
            Graph.DrawImage(PicToDraw, DrawRec, SourceRec, GraphicsUnit.Pixel)
            Graph.Dispose()

            If mdlBoxSettings.BottomTitleIsText = True Then
                PicToDraw.Dispose()
            End If

        End If

        ' The side title is rendered or taken into TempBitmap, so the rotation below works on a
        ' copy.
        If mdlBoxSettings.SideTitleIsText Then
            TempBitmap = TextToImage(mdlBoxSettings.SideTitleText, _
                                mdlBoxSettings.SideTitleFontName, _
                                mdlBoxSettings.SideTitleIsBold, _
                                mdlBoxSettings.SideTitleIsItalic, _
                                mdlBoxSettings.SideTitleIsUnderline, _
                                mdlBoxSettings.SideFontCol, _
                                mdlBoxSettings.SideLogoAlign, _
                                mdlBoxSettings.FinalImgWidth * PreCreateUpscale, _
                                mdlBoxSettings.FinalImgHeight * PreCreateUpscale)
        Else
            TempBitmap = mdlBoxSettings.SideTitleLogo
        End If


        If Not (TempBitmap Is Nothing) Then

            ' The side box is 90% of the side width by 90% of the middle band; no margin setting
            ' applies.
            LogoWidth = CInt(0.9 * BlankLeftSide.Width)
            LogoHeight = CInt(0.9 * (MiddleHeight))

            ' Rotating a clone leaves the settings logo or the rendered text unchanged.
            ' Rotate90FlipNone turns it a quarter turn clockwise, so the text runs top to bottom
            ' and its width and height swap before the fit.
            PicToDraw = CType(TempBitmap.Clone, Bitmap)
            PicToDraw.RotateFlip(RotateFlipType.Rotate90FlipNone)

            ProportionFront = PicToDraw.Width / PicToDraw.Height

            DrawWidth = LogoWidth
            DrawHeight = CInt(DrawWidth / ProportionFront)

            'Check to see if Logo fits HEIGHT of logo, Width will be CHANGED to fit
            If DrawHeight > LogoHeight Then
                DrawHeight = LogoHeight
                DrawWidth = CInt(DrawHeight * ProportionFront)
            End If

            ' Always centred across the side. Along the side, "C" centres it in the middle band,
            ' "L" places it 5% of MiddleHeight below the band's top, where the rotated text
            ' begins, and any other value places it 5% above the band's bottom.
            Xpos = CInt((BlankLeftSide.Width - DrawWidth) / 2)

            If mdlBoxSettings.SideLogoAlign = "C" Then
                Ypos = CInt(TopHeight + ((MiddleHeight - DrawHeight) / 2))
            ElseIf mdlBoxSettings.SideLogoAlign = "L" Then
                Ypos = CInt(TopHeight + (0.05 * MiddleHeight))
            Else
                Ypos = CInt(TopHeight + MiddleHeight - (0.05 * MiddleHeight) - DrawHeight)
            End If

            SourceRec = New Rectangle(0, 0, PicToDraw.Width, PicToDraw.Height)
            DrawRec = New Rectangle(Xpos, Ypos, DrawWidth, DrawHeight)

            ' The same rectangle is drawn on both sides, so whichever side is shown after folding
            ' carries the title. The rotated copy is disposed after the second draw.
            Graph = Graphics.FromImage(BlankLeftSide)
            Graph.InterpolationMode = InterpolationMode.HighQualityBicubic
            Graph.SmoothingMode = SmoothingMode.HighQuality
            Graph.DrawImage(PicToDraw, DrawRec, SourceRec, GraphicsUnit.Pixel)
            Graph.Dispose()

            Graph = Graphics.FromImage(BlankRightSide)
            Graph.InterpolationMode = InterpolationMode.HighQualityBicubic
            Graph.SmoothingMode = SmoothingMode.HighQuality
            Graph.DrawImage(PicToDraw, DrawRec, SourceRec, GraphicsUnit.Pixel)
            PicToDraw.Dispose()
            Graph.Dispose()

            If mdlBoxSettings.SideTitleIsText = True Then
                TempBitmap.Dispose()
            End If

        End If

        ' Only the side used in the folded result is darkened, with a black fill whose alpha is
        ' mySideDarkness: 0 leaves it unchanged and 255 makes it opaque black. This branch uses
        ' the left side, the other branch the right.
        If mdlBoxSettings.ShrinkingToRight = True Then

            Graph = Graphics.FromImage(BlankLeftSide)
            Graph.InterpolationMode = InterpolationMode.HighQualityBicubic
            Graph.SmoothingMode = SmoothingMode.HighQuality
            PaintBrush = New SolidBrush(Color.FromArgb(CInt(mySideDarkness), 0, 0, 0))
            Graph.FillRectangle(PaintBrush, 0, 0, BlankLeftSide.Width, BlankLeftSide.Height)
            PaintBrush.Dispose()
            Graph.Dispose()

            ' The side shrinks toward its outer left edge and the front toward its right edge.
            ' Both keep full height along the shared corner. The steps are the ones the progress
            ' estimate above counts.
            SideImage = ShrinkToLeft(BlankLeftSide, SideShrinkStep)
            TempBitmap = ShrinkToRight(BlankFront, FrontShrinkStep)
            ' The side goes at x = 0 and the front right after it. The combined width is SideWidth
            ' + FrontWidth, which equals the upscaled final width.
            FullBox = New Bitmap(SideImage.Width + TempBitmap.Width, TempBitmap.Height)
            Graph = Graphics.FromImage(FullBox)
            Graph.DrawImage(SideImage, 0, 0)
            Graph.DrawImage(TempBitmap, SideImage.Width, 0)
            SideImage.Dispose()
            TempBitmap.Dispose()

            Graph.Dispose()

            ' The previous result is disposed before being replaced, since each run assigns a new
            ' FinalImage.
            If Not (FinalImage Is Nothing) Then
                FinalImage.Dispose()
            End If

            ' The folded panels keep their rectangular size, so scaling them into FinalImage
            ' divides both dimensions by PreCreateUpscale. Areas the strips left transparent above
            ' and below show BackgroundColor, which is filled first.
            FinalImage = New Bitmap(mdlBoxSettings.FinalImgWidth, mdlBoxSettings.FinalImgHeight, PixelFormat.Format32bppArgb)
            Graph = Graphics.FromImage(FinalImage)
            PaintBrush = New SolidBrush(mdlBoxSettings.BackgroundColor)
            Graph.FillRectangle(PaintBrush, 0, 0, FinalImage.Width, FinalImage.Height)
            PaintBrush.Dispose()
            SourceRec = New Rectangle(0, 0, FullBox.Width, FullBox.Height)
            DrawRec = New Rectangle(0, 0, FinalImage.Width, FinalImage.Height)

            Graph.InterpolationMode = InterpolationMode.HighQualityBicubic
            Graph.SmoothingMode = SmoothingMode.HighQuality
            Graph.DrawImage(FullBox, DrawRec, SourceRec, GraphicsUnit.Pixel)
            Graph.Dispose()
            FullBox.Dispose()

        Else

            ' Mirror of the branch above. The right side is darkened, and the front is folded with
            ' ShrinkToLeft so its right edge keeps full height. The side is folded with
            ' ShrinkToRight so its left edge does, with the front placed at x = 0 and the side
            ' after it.
            Graph = Graphics.FromImage(BlankRightSide)
            Graph.InterpolationMode = InterpolationMode.HighQualityBicubic
            Graph.SmoothingMode = SmoothingMode.HighQuality
            PaintBrush = New SolidBrush(Color.FromArgb(CInt(mySideDarkness), 0, 0, 0))
            Graph.FillRectangle(PaintBrush, 0, 0, BlankRightSide.Width, BlankRightSide.Height)
            PaintBrush.Dispose()
            Graph.Dispose()

            SideImage = ShrinkToRight(BlankRightSide, SideShrinkStep)
            TempBitmap = ShrinkToLeft(BlankFront, FrontShrinkStep)
            FullBox = New Bitmap(TempBitmap.Width + SideImage.Width, TempBitmap.Height)
            Graph = Graphics.FromImage(FullBox)
            Graph.DrawImage(SideImage, TempBitmap.Width, 0)
            Graph.DrawImage(TempBitmap, 0, 0)
            SideImage.Dispose()
            TempBitmap.Dispose()

            Graph.Dispose()

            If Not (FinalImage Is Nothing) Then
                FinalImage.Dispose()
            End If

            FinalImage = New Bitmap(mdlBoxSettings.FinalImgWidth, mdlBoxSettings.FinalImgHeight, PixelFormat.Format32bppArgb)
            Graph = Graphics.FromImage(FinalImage)
            PaintBrush = New SolidBrush(mdlBoxSettings.BackgroundColor)
            Graph.FillRectangle(PaintBrush, 0, 0, FinalImage.Width, FinalImage.Height)
            PaintBrush.Dispose()
            SourceRec = New Rectangle(0, 0, FullBox.Width, FullBox.Height)
            DrawRec = New Rectangle(0, 0, FinalImage.Width, FinalImage.Height)

            Graph.InterpolationMode = InterpolationMode.HighQualityBicubic
            Graph.SmoothingMode = SmoothingMode.HighQuality
            Graph.DrawImage(FullBox, DrawRec, SourceRec, GraphicsUnit.Pixel)
            Graph.Dispose()
            FullBox.Dispose()


        End If

        ' The value read with GetSetting is compared with RegCode, ignoring case. When they
        ' differ, AddWatermark is applied to the finished FinalImage, after all scaling.
        If GetSetting("softbox", "rg", "cd", "").ToLower() <> RegCode.ToString().ToLower() Then
            AddWatermark(FinalImage)
        End If

    End Sub

    ''' <summary>
    ''' Turns SmallScreenshot into a tilted perspective view. It is folded with ShrinkToLeft,
    ''' squeezed to 75% of its width and rotated 9 degrees on a canvas three times its size, then
    ''' passed to AutoCropImage, whose result becomes SkewedScreenshot. Without a screenshot it
    ''' clears mdlGlobals.SkewedScreenshot and returns, and GenerateBlanks checks for that before
    ''' drawing.
    ''' </summary>
    Public Sub GenerateSkewedScreenshot()
        If SmallScreenshot Is Nothing Then
            mdlGlobals.SkewedScreenshot = Nothing
            Return
        End If

        Dim CroppedScreenshot As Bitmap
        Dim WarpedScreenshot As Bitmap
        Dim CanvasRec As Rectangle
        Dim DrawRec As Rectangle
        Dim Graph As Graphics
        Dim SqueezedImage As Bitmap

        WarpedScreenshot = ShrinkToLeft(SmallScreenshot, ScreenshotShrinkStep)

        ' Narrows the folded image horizontally only; for example, a 640 × 1000 fold becomes 480 ×
        ' 1000.
        SqueezedImage = New Bitmap(CInt(0.75 * WarpedScreenshot.Width), WarpedScreenshot.Height, PixelFormat.Format32bppArgb)
        CanvasRec = New Rectangle(0, 0, WarpedScreenshot.Width, WarpedScreenshot.Height)
        DrawRec = New Rectangle(0, 0, SqueezedImage.Width, SqueezedImage.Height)
        Graph = Graphics.FromImage(SqueezedImage)

        Graph.DrawImage(WarpedScreenshot, DrawRec, CanvasRec, GraphicsUnit.Pixel)
        Graph.Dispose()

        ' The canvas is three times the squeezed size, and the image is drawn one width to the
        ' right and one height down. RotateTransform(9) turns about the canvas origin by 9 degrees
        ' clockwise. For a 480 × 1000 image on a 1440 × 3000 canvas, the offset keeps every
        ' rotated corner inside the canvas.
        SkewedScreenshot = New Bitmap(SqueezedImage.Width * 3, SqueezedImage.Height * 3, PixelFormat.Format32bppArgb)
        Graph = Graphics.FromImage(SkewedScreenshot)

        Graph.RotateTransform(9)
        Graph.DrawImage(SqueezedImage, SqueezedImage.Width, SqueezedImage.Height)
        ' Cropping happens before Graph is disposed. SmallScreenshot, the fold and the squeezed
        ' copy are released afterwards, so SmallScreenshot cannot be drawn again without a new
        ' resize.
        CroppedScreenshot = AutoCropImage(SkewedScreenshot)

        Graph.Dispose()
        SmallScreenshot.Dispose()
        WarpedScreenshot.Dispose()
        SqueezedImage.Dispose()

        SkewedScreenshot = CroppedScreenshot

    End Sub

    ''' <summary>
    ''' Folds an image so its left edge keeps full height. Each strip of Angle pixels to the right
    ''' is moved one pixel lower and drawn two pixels shorter, giving a panel that narrows toward
    ''' the right. Angle is used as the strip width in pixels. The result has the input's size, with
    ''' the cut-away corners left transparent and then edged by two lines in averaged colours.
    ''' </summary>
    Public Function ShrinkToRight(ByRef xImage As Bitmap, ByVal Angle As Integer) As Bitmap
        Dim NewImage As Bitmap
        Dim Color1 As Color
        Dim Color2 As Color
        Dim AvgR1 As Long
        Dim AvgG1 As Long
        Dim AvgB1 As Long
        Dim AvgR2 As Long
        Dim AvgG2 As Long
        Dim AvgB2 As Long
        Dim AvgCount As Integer
        Dim SourceRec As Rectangle
        Dim DrawRec As Rectangle
        Dim Graph As Graphics
        Dim Height As Integer
        Dim myPen As Pen
        Dim Position As Integer
        Dim StripTop As Integer

        ' A new 32-bit ARGB bitmap starts fully transparent, so anything no strip covers stays
        ' see-through.
        NewImage = New Bitmap(xImage.Width, xImage.Height, PixelFormat.Format32bppArgb)
        Graph = Graphics.FromImage(NewImage)
        Graph.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        Graph.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        AvgR1 = 0
        AvgG1 = 0
        AvgB1 = 0
        AvgR2 = 0
        AvgG2 = 0
        AvgB2 = 0
        AvgCount = 0
        StripTop = 0
        Position = 0
        Height = xImage.Height
        ' Cuts the image into vertical strips Angle pixels wide and redraws each lower by one more
        ' pixel and two pixels shorter. Example: width 960 at Angle 8 gives 120 strips, so the
        ' right end is 238 pixels shorter. Once Height is used up the strips stop, so an image with
        ' more strips than half its height narrows to a point and the rest stays clear.
        While Position <= xImage.Width - Angle And Height > 0

            ' Each strip advances the progress bar once, matching the count set in GenerateBlanks.
            UpdateProgress()

            SourceRec = New Rectangle(Position, 0, Angle, xImage.Height)
            DrawRec = New Rectangle(Position, StripTop, Angle, Height)

            ' Samples the top pixel of the strip and the source pixel at row Height. For the
            ' first, full-height strip, the last row is used instead, because Height would be one
            ' past the bottom. The running sums give the colours of the edge lines drawn at the
            ' end.
            Color1 = xImage.GetPixel(Position, 0)
            Color2 = xImage.GetPixel(Position, CInt(IIf(Height = xImage.Height, xImage.Height - 1, Height)))

            AvgR1 = AvgR1 + Color1.R
            AvgG1 = AvgG1 + Color1.G
            AvgB1 = AvgB1 + Color1.B
            AvgR2 = AvgR2 + Color2.R
            AvgG2 = AvgG2 + Color2.G
            AvgB2 = AvgB2 + Color2.B
            AvgCount = AvgCount + 1

            ' The source keeps the whole strip height while the destination is shorter, so the
            ' strip is scaled down vertically rather than clipped.
            Graph.DrawImage(xImage, DrawRec, SourceRec, GraphicsUnit.Pixel)

            Position = Position + Angle

            StripTop = StripTop + 1
            Height -= 2
        End While

        ' Unless Height was used up, the loop ends once Position has passed Width − Angle and this
        ' runs. It redraws one strip flush with the right edge to cover any remainder. Example:
        ' width 965 ends the loop at 960, and this strip covers 957–964.
        If Position > xImage.Width - Angle Then
            Position = xImage.Width - Angle
            SourceRec = New Rectangle(Position, 0, Angle, xImage.Height)
            DrawRec = New Rectangle(Position, StripTop, Angle, Height)
            Graph.DrawImage(xImage, DrawRec, SourceRec, GraphicsUnit.Pixel)
        End If

        ' Averages over every strip drawn in the loop. This needs at least one strip, which holds
        ' when the image is at least Angle wide and has positive height.
        Color1 = Color.FromArgb(CInt(AvgR1 / AvgCount), CInt(AvgG1 / AvgCount), CInt(AvgB1 / AvgCount))
        Color2 = Color.FromArgb(CInt(AvgR2 / AvgCount), CInt(AvgG2 / AvgCount), CInt(AvgB2 / AvgCount))

        Graph.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        Graph.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        ' The top line runs from just above the left corner to just above the last strip's top.
        ' The bottom line runs from the bottom-left corner to the last strip's bottom, so both
        ' follow the slanted outline over its stair steps. Example with height 1000 and 120
        ' strips: the bottom line ends at y = 120 + 760 = 880.
        myPen = New Pen(Color1)
        Graph.DrawLine(myPen, 0, -1, xImage.Width, StripTop - 1)
        myPen.Dispose()

        myPen = New Pen(Color2)
        Graph.DrawLine(myPen, 0, xImage.Height, xImage.Width, StripTop + Height)
        myPen.Dispose()
        Graph.Dispose()

        Return NewImage

    End Function

    Public Function ShrinkToLeft(ByRef xImage As Bitmap, ByVal Angle As Integer) As Bitmap
        Dim NewImage As Bitmap
        Dim Color1 As Color
        Dim Color2 As Color
        Dim AvgR1 As Long
        Dim AvgG1 As Long
        Dim AvgB1 As Long
        Dim AvgR2 As Long
        Dim AvgG2 As Long
        Dim AvgB2 As Long
        Dim AvgCount As Integer
        Dim SourceRec As Rectangle
        Dim DrawRec As Rectangle
        Dim Graph As Graphics
        Dim Height As Integer
        Dim myPen As Pen
        Dim Position As Integer
        Dim StripTop As Integer

        NewImage = New Bitmap(xImage.Width, xImage.Height, PixelFormat.Format32bppArgb)
        Graph = Graphics.FromImage(NewImage)
        Graph.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        Graph.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        AvgR1 = 0
        AvgG1 = 0
        AvgB1 = 0
        AvgR2 = 0
        AvgG2 = 0
        AvgB2 = 0
        AvgCount = 0
        StripTop = 0
        ' The first strip starts Angle pixels from the right edge, so it ends exactly at that
        ' edge.
        Position = xImage.Width - Angle
        Height = xImage.Height

        ' Mirror of ShrinkToRight. It starts at the right edge, which keeps full height, and each
        ' strip toward the left is one pixel lower and two pixels shorter. It stops in the same way
        ' once Height is used up, and needs the same width.
        While Position >= 0 And Height > 0

            UpdateProgress()

            SourceRec = New Rectangle(Position, 0, Angle, xImage.Height)
            DrawRec = New Rectangle(Position, StripTop, Angle, Height)

            ' Same sampling as in ShrinkToRight, feeding the averaged colours of the two edge
            ' lines.
            Color1 = xImage.GetPixel(Position, 0)
            Color2 = xImage.GetPixel(Position, CInt(IIf(Height = xImage.Height, xImage.Height - 1, Height)))

            AvgR1 = AvgR1 + Color1.R
            AvgG1 = AvgG1 + Color1.G
            AvgB1 = AvgB1 + Color1.B
            AvgR2 = AvgR2 + Color2.R
            AvgG2 = AvgG2 + Color2.G
            AvgB2 = AvgB2 + Color2.B
            AvgCount = AvgCount + 1

            Graph.DrawImage(xImage, DrawRec, SourceRec, GraphicsUnit.Pixel)

            Position = Position - Angle

            StripTop = StripTop + 1
            Height = Height - 2
        End While

        ' True after the loop unless Height was used up. It redraws the leftmost strip at x = 0 so
        ' a width that is not a multiple of Angle leaves no gap.
        If Position < 0 Then
            Position = 0
            SourceRec = New Rectangle(Position, 0, Angle, xImage.Height)
            DrawRec = New Rectangle(Position, StripTop, Angle, Height)
            Graph.DrawImage(xImage, DrawRec, SourceRec, GraphicsUnit.Pixel)
        End If

        Color1 = Color.FromArgb(CInt(AvgR1 / AvgCount), CInt(AvgG1 / AvgCount), CInt(AvgB1 / AvgCount))
        Color2 = Color.FromArgb(CInt(AvgR2 / AvgCount), CInt(AvgG2 / AvgCount), CInt(AvgB2 / AvgCount))

        Graph.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        Graph.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        ' The lines start at the left end's lowered top and shortened bottom and end at the
        ' full-height right corners, following the outline slanting the opposite way.
        myPen = New Pen(Color1)
        Graph.DrawLine(myPen, 0, StripTop - 1, xImage.Width, -1)
        myPen.Dispose()

        myPen = New Pen(Color2)
        Graph.DrawLine(myPen, 0, StripTop + Height, xImage.Width, xImage.Height)
        myPen.Dispose()

        Graph.Dispose()

        Return NewImage

    End Function

    ''' <summary>
    ''' Moves the bar by one without going past its maximum. It then lets the message loop run, so
    ''' the form repaints during the long render on the same thread.
    ''' </summary>
    Private Sub UpdateProgress()
        If ProgressBar1.Value < ProgressBar1.Maximum Then
            ProgressBar1.Value += 1
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The form acts as a progress window. It resets the bar, shows itself and pumps messages so it
    ''' paints before GenerateBlanks starts, then calls frmMain.RefreshBoxImage and closes once the
    ''' render is done.
    ''' </summary>
    Private Sub frmImageGenerator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ProgressBar1.Value = 0
        Me.Visible = True
        System.Windows.Forms.Application.DoEvents()
        GenerateBlanks()
        frmMain.RefreshBoxImage()
        Me.Close()
    End Sub

End Class
