' Shared GDI+ helpers for image work: loading a picture without keeping its file open, saving
' JPEGs at a chosen quality, fitting an image into a box, cropping away transparent borders,
' tinting through a color matrix, turning multiline text into a bitmap, stamping a watermark and
' squeezing an image into a trapezoid that narrows to one side. Most functions read the bitmap
' they are given and return a new 32bpp ARGB bitmap that the caller owns and must dispose.
' SaveJpeg and AddWatermark instead act on the bitmap passed in: the first disposes it after
' saving and the second draws onto it. The module keeps no state between calls. Its private
' functions only support the public ones: reading streams into memory, testing rows and columns
' for transparency, building the tint matrix and padding blank text lines.
Imports System.IO
Imports System.Drawing.Text
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Module mdlGraphics


    'Stretches an overviewimage to the right
    Public Function ShrinkToRight(ByRef xImage As Bitmap, ByVal Angle As Integer) As Bitmap
        ' Builds a copy of xImage at the same size in which the picture is cut into vertical
        ' strips Angle pixels wide. Each strip is squeezed vertically into a band that loses one
        ' row at the top and one at the bottom per strip, so the result narrows toward the right.
        ' The new bitmap starts fully transparent, so everything outside the trapezoid stays
        ' clear. xImage is only read.
        Dim OutImage As Bitmap = New Bitmap(xImage.Width, xImage.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim g As Graphics = Graphics.FromImage(OutImage)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality


        Dim BottomColor As Color
        Dim SourceRect As Rectangle

        'rectangle read from the original image
        Dim DestRect As Rectangle
        'rectangle it is drawn to in OutImage
        Dim DestHeight As Integer
        Dim TopColor As Color
        Dim TopR As Long
        Dim TopG As Long
        Dim TopB As Long
        Dim BottomR As Long
        Dim BottomG As Long
        Dim BottomB As Long
        Dim StripCount As Integer
        Dim x As Integer

        'Vars for calculating average startcolor and endcolor
        TopR = 0
        TopG = 0
        TopB = 0
        BottomR = 0
        BottomG = 0
        BottomB = 0
        StripCount = 0


        Dim StripTop As Integer = 0
        'Define source and destination
        x = 0
        DestHeight = xImage.Height
        ' Each pass copies a strip Angle pixels wide, one row lower and two rows shorter than the
        ' one before, so the panel narrows evenly toward the right edge. Angle must be at least 1,
        ' or x never advances. It must also be no larger than the width, so that at least one
        ' strip is counted for the averages below. Once no height is left the strips stop, so an
        ' image with more strips than half its height narrows to a point and the rest stays clear.
        Do Until x > xImage.Width - Angle Or DestHeight < 1

            ' SourceRect takes the full column height while DestRect is shorter, so DrawImage
            ' scales each strip vertically rather than cropping it.
            SourceRect = New Rectangle(x, 0, Angle, xImage.Height)
            DestRect = New Rectangle(x, StripTop, Angle, DestHeight)


            ' The top color is taken from row 0 of each column. The bottom color is taken from
            ' source row DestHeight. For the first strip DestHeight equals the full height, one
            ' row past the last, so it is clamped to the last row.
            TopColor = xImage.GetPixel(x, 0)
            BottomColor = xImage.GetPixel(x, IIf(DestHeight = xImage.Height, xImage.Height - 1, DestHeight))


            ' These running sums become the average frame colors once every strip has been drawn.
            TopR = TopR + TopColor.R
            TopG = TopG + TopColor.G
            TopB = TopB + TopColor.B

            BottomR = BottomR + BottomColor.R
            BottomG = BottomG + BottomColor.G
            BottomB = BottomB + BottomColor.B

            StripCount = StripCount + 1


            g.DrawImage(xImage, DestRect, SourceRect, GraphicsUnit.Pixel)
            x = x + Angle
            StripTop = StripTop + 1
            DestHeight = DestHeight - 2
        Loop
        ' Unless the strips ran out of height, the loop ends once x is past the last full strip and
        ' this runs. It redraws a strip flush with the right edge to cover columns left over when
        ' the width is not a multiple of Angle. With width 105 and Angle 10, strips start at 0
        ' through 90, and this one covers 95 to 104.
        If x > (xImage.Width - Angle) Then
            x = (xImage.Width - Angle)
            SourceRect = New Rectangle(x, 0, Angle, xImage.Height)
            DestRect = New Rectangle(x, StripTop, Angle, DestHeight)
            g.DrawImage(xImage, DestRect, SourceRect, GraphicsUnit.Pixel)
        End If

        ' Dividing the Long sums by the strip count gives each channel's mean, which is rounded to
        ' an Integer for FromArgb, with alpha left at 255. Three strips with top red values 200,
        ' 210 and 220 give 210.
        TopColor = Color.FromArgb(TopR / StripCount, TopG / StripCount, TopB / StripCount)
        BottomColor = Color.FromArgb(BottomR / StripCount, BottomG / StripCount, BottomB / StripCount)
        Dim p As Pen
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        'draw continuation of upper frame color
        p = New Pen(TopColor)
        ' The two lines trace the slanted edges. The top edge runs from just above the left corner
        ' to one row above the last strip's top. The bottom edge runs from the lower left corner
        ' to the last strip's bottom. With a 100 by 100 image and Angle 10, ten strips leave
        ' StripTop at 10 and DestHeight at 80, so the top edge ends at y 9 and the bottom edge at
        ' y 90.
        g.DrawLine(p, 0, -1, xImage.Width, StripTop - 1)
        p.Dispose()
        'draw continuation of lower frame color
        p = New Pen(BottomColor)
        g.DrawLine(p, 0, xImage.Height, xImage.Width, StripTop + DestHeight)
        p.Dispose()
        g.Dispose()

        ShrinkToRight = OutImage
    End Function


    ''' <summary>
    ''' Mirror of ShrinkToRight: the full-height strip is at the right edge and the bands shrink
    ''' toward the left. It uses the same strip geometry, color sampling and averaging, and returns
    ''' a new bitmap while xImage is only read.
    ''' </summary>
    Public Function ShrinkToLeft(ByRef xImage As Bitmap, ByVal Angle As Integer) As Bitmap

        Dim OutImage As Bitmap = New Bitmap(xImage.Width, xImage.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim g As Graphics = Graphics.FromImage(OutImage)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality


        Dim BottomColor As Color
        Dim SourceRect As Rectangle

        'rectangle read from the original image
        Dim DestRect As Rectangle
        'rectangle it is drawn to in OutImage
        Dim DestHeight As Integer
        Dim TopColor As Color
        Dim TopR As Long
        Dim TopG As Long
        Dim TopB As Long
        Dim BottomR As Long
        Dim BottomG As Long
        Dim BottomB As Long
        Dim StripCount As Integer
        Dim x As Integer

        TopR = 0
        TopG = 0
        TopB = 0
        BottomR = 0
        BottomG = 0
        BottomB = 0
        StripCount = 0


        Dim StripTop As Integer = 0

        ' Starts at the rightmost full strip and steps left by Angle. Angle must be positive for x
        ' to move toward the exit condition.
        x = xImage.Width - Angle
        DestHeight = xImage.Height
        Do Until x < 0 Or DestHeight < 1

            SourceRect = New Rectangle(x, 0, Angle, xImage.Height)
            DestRect = New Rectangle(x, StripTop, Angle, DestHeight)
            TopColor = xImage.GetPixel(x, 0)
            ' Same bottom sampling as in ShrinkToRight: the first strip's DestHeight is one row
            ' past the image, so it is clamped to the last row.
            BottomColor = xImage.GetPixel(x, IIf(DestHeight = xImage.Height, xImage.Height - 1, DestHeight))


            TopR = TopR + TopColor.R
            TopG = TopG + TopColor.G
            TopB = TopB + TopColor.B

            BottomR = BottomR + BottomColor.R
            BottomG = BottomG + BottomColor.G
            BottomB = BottomB + BottomColor.B

            StripCount = StripCount + 1


            g.DrawImage(xImage, DestRect, SourceRect, GraphicsUnit.Pixel)
            x = x - Angle
            StripTop = StripTop + 1
            DestHeight = DestHeight - 2
        Loop
        ' True once the loop ends, unless the strips ran out of height. The last strip is drawn at
        ' column 0 to cover columns left over when the width is not a multiple of Angle.
        If x < 0 Then
            x = 0
            SourceRect = New Rectangle(x, 0, Angle, xImage.Height)
            DestRect = New Rectangle(x, StripTop, Angle, DestHeight)
            g.DrawImage(xImage, DestRect, SourceRect, GraphicsUnit.Pixel)
        End If

        TopColor = Color.FromArgb(TopR / StripCount, TopG / StripCount, TopB / StripCount)
        BottomColor = Color.FromArgb(BottomR / StripCount, BottomG / StripCount, BottomB / StripCount)
        Dim p As Pen
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        'draw continuation of upper frame color
        p = New Pen(TopColor)
        ' The edge lines are mirrored: they start at the last strip's top and bottom on the left
        ' and reach the image corners on the right.
        g.DrawLine(p, 0, StripTop - 1, xImage.Width, -1)
        p.Dispose()
        'draw continuation of lower frame color
        p = New Pen(BottomColor)
        g.DrawLine(p, 0, StripTop + DestHeight, xImage.Width, xImage.Height)
        p.Dispose()
        g.Dispose()

        ShrinkToLeft = OutImage
    End Function


    ''' <summary>
    ''' Reads the whole file into memory and decodes it from there. It then copies the pixels into a
    ''' fresh 32bpp bitmap and disposes the decoded image. GDI+ needs an image's source stream for
    ''' as long as that image lives, but the copy has no such link, so the returned bitmap holds
    ''' neither the file nor the stream. Using the same rectangle for source and destination keeps
    ''' the pixel size whatever resolution the file declares.
    ''' </summary>
    Public Function ImageFromFile(ByVal FileName As String) As Image
        'Funktion Shows File as Image without locking it
        Dim xImage As Image
        Dim OutImage As Bitmap
        Dim g As Graphics

        Dim xmemstream As MemoryStream = StreamToMemory(FileName)
        xImage = Image.FromStream(xmemstream)
        OutImage = New Bitmap(xImage.Width, xImage.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim rect As New System.Drawing.Rectangle(0, 0, xImage.Width, xImage.Height)
        g = Graphics.FromImage(OutImage)
        g.DrawImage(xImage, rect, rect, GraphicsUnit.Pixel)
        xImage.Dispose()
        g.Dispose()
        ImageFromFile = OutImage
    End Function

    ''' <summary>
    ''' Opens the file read-only while letting other readers share it, copies all of it into memory
    ''' and closes it. The file is held only while the copy runs. A missing or locked file raises
    ''' from the FileStream constructor.
    ''' </summary>
    Private Function StreamToMemory(ByVal path As String) As MemoryStream
        Dim input As FileStream = New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.Read)
        Dim memstream As MemoryStream = StreamToMemory(input)
        input.Close()
        StreamToMemory = memstream
    End Function


    ''' <summary>
    ''' Copies any stream into a MemoryStream in blocks of up to 1 KB until Read returns zero. A
    ''' seekable input lets the buffer be sized to its length up front. Position is reset to 0 so
    ''' the caller reads from the start. The input stream is not closed here.
    ''' </summary>
    Private Function StreamToMemory(ByVal input As Stream) As MemoryStream
        Dim buffer(1023) As Byte
        Dim blockSize As Integer = 1024
        Dim memstream As MemoryStream
        If input.CanSeek Then
            memstream = New MemoryStream(CInt(input.Length))
        Else
            memstream = New MemoryStream()
        End If
        Do
            ' The count returned by each Read is both the number of bytes written next and the
            ' size requested on the following pass.
            blockSize = input.Read(buffer, 0, blockSize)
            If blockSize = 0 Then
                Exit Do
            End If
            memstream.Write(buffer, 0, blockSize)
        Loop
        memstream.Position = 0
        StreamToMemory = memstream
    End Function

    ' Draw image with text
    Public Function TextToImage(ByVal ImgText As String, _
                             ByVal FontName As String, _
                             ByVal IsBold As Boolean, _
                             ByVal IsItalic As Boolean, _
                             ByVal isUnderline As Boolean, _
                             ByVal FontColor As Color, ByVal Alignment As String, _
                              ByVal maxWidth As Integer, _
                              ByVal maxHeight As Integer) As Bitmap
        ' use this procedure for drawing the text on a Bitmap
        ' and using the Bitmap as the Background image for the lable.


        If ImgText.Trim = "" Then
            ' Blank or whitespace-only text yields Nothing, so callers must check the result
            ' before using it.
            TextToImage = Nothing
            Exit Function
        End If
        ' Split text into single lines
        Dim alltext() As String = Split(ImgText, vbCrLf)
        ' Possibly delete last line of the Splitarray
        If alltext(UBound(alltext)).Trim = "" AndAlso UBound(alltext) > 0 Then
            ' A trailing CRLF leaves an empty last element after Split. It is dropped so it adds
            ' no blank line, but a lone element is always kept.
            ReDim Preserve alltext(UBound(alltext) - 1)
        End If


        ' Prepare Variables
        Dim Fontsizelist(15) As Integer
        ' Each pass of the font search below measures every line at the next size in the list,
        ' taking the widest line as the width and the sum of line heights as the height. It stops
        ' at the first size whose block reaches maxWidth or maxHeight, or after 72 points. The
        ' text is drawn at that size and the bitmap is then scaled down, so the chosen size may
        ' overshoot the box before scaling.
        Dim xWidth, xHeight As Integer
        Dim TempImage As Bitmap
        Dim xGr As Graphics
        Dim myFont As Font
        Dim fntstl As FontStyle
        Dim it, i As Integer

        ' Set up Fontsizes
        TempImage = New Bitmap(1, 1, Imaging.PixelFormat.Format32bppArgb)
        ' The 1x1 bitmap only supplies a Graphics for MeasureString. Nothing is drawn on it.
        xGr = Graphics.FromImage(TempImage)

        fntstl = FontStyle.Regular
        If IsBold = True Then
            fntstl = fntstl Or FontStyle.Bold
        End If
        If IsItalic = True Then
            fntstl = fntstl Or FontStyle.Italic
        End If
        If isUnderline = True Then
            fntstl = fntstl Or FontStyle.Underline
        End If
        Fontsizelist(0) = 8
        Fontsizelist(1) = 9
        Fontsizelist(2) = 10
        Fontsizelist(3) = 11
        Fontsizelist(4) = 12
        Fontsizelist(5) = 14
        Fontsizelist(6) = 16
        Fontsizelist(7) = 18
        Fontsizelist(8) = 20
        Fontsizelist(9) = 22
        Fontsizelist(10) = 24
        Fontsizelist(11) = 26
        Fontsizelist(12) = 28
        Fontsizelist(13) = 36
        Fontsizelist(14) = 48
        Fontsizelist(15) = 72

        Dim size As SizeF

        xGr.TextRenderingHint = TextRenderingHint.AntiAlias
        xGr.SmoothingMode = SmoothingMode.AntiAlias

        ' Get fontsize
        xWidth = 0
        xHeight = 0
        it = 0
        Do Until xWidth >= maxWidth Or xHeight >= maxHeight Or it > 15
            xWidth = 0
            xHeight = 0
            For i = 0 To UBound(alltext)
                myFont = New Font(FontName, Fontsizelist(it), fntstl)
                ' MyTrim turns an empty line into a space, so the line still adds one line height
                ' to the block.
                size = xGr.MeasureString(MyTrim(alltext(i)), myFont)
                myFont.Dispose()
                If size.Width > xWidth Then
                    ' The SizeF width and height are rounded into the Integer totals here and
                    ' below.
                    xWidth = size.Width
                End If
                xHeight = xHeight + size.Height
            Next

            it = it + 1
        Loop
        ' correct it since the final it = it + 1 is not used
        If (it <> 0) Then
            ' With maxWidth 100, suppose size 10 measures 90 wide and size 11 measures 102. The
            ' loop leaves it at 4, and stepping back gives index 3, size 11. That is the last size
            ' measured, and its 102-wide block sets the bitmap size.
            it = it - 1
        End If


        Dim xBitmap As Bitmap
        Dim gr As Graphics
        xBitmap = New Bitmap(xWidth, xHeight, Imaging.PixelFormat.Format32bppArgb)
        gr = Graphics.FromImage(xBitmap)
        gr.InterpolationMode = InterpolationMode.HighQualityBicubic
        gr.TextRenderingHint = TextRenderingHint.AntiAlias
        gr.SmoothingMode = SmoothingMode.AntiAlias
        Dim br As Brush = New SolidBrush(FontColor)
        Dim xPos As Integer
        Dim yPos As Integer


        xPos = 0
        yPos = 0

        For i = 0 To UBound(alltext)
            myFont = New Font(FontName, Fontsizelist(it), fntstl)
            size = xGr.MeasureString(MyTrim(alltext(i)), myFont)
            ' "C" centers, "L" left-aligns and any other value right-aligns each line within the
            ' widest line.
            If Alignment = "C" Then
                xPos = (xWidth - size.Width) / 2
            ElseIf Alignment = "L" Then
                xPos = 0
            Else
                xPos = xWidth - size.Width
            End If
            gr.DrawString(alltext(i).Trim, myFont, br, xPos, yPos)
            myFont.Dispose()
            yPos = yPos + size.Height
        Next

        ' Draw Image into maxwidth and maxheight

        Dim actZoom As Double = 1
        ' actZoom only ever shrinks: first to fit the width, then to fit the height if the block
        ' is still too tall. A 102 by 60 block in a 100 by 50 box gives 0.98 from the width. Since
        ' 60 times 0.98 is 58.8, over 50, actZoom becomes 50/60 and the result is 85 by 50.
        If xWidth > maxWidth Then
            actZoom = maxWidth / xWidth
        End If
        If xHeight * actZoom > maxHeight Then
            actZoom = maxHeight / xHeight
        End If
        Dim insideBitmap As New Bitmap(CInt(xWidth * actZoom), CInt(xHeight * actZoom), Imaging.PixelFormat.Format32bppArgb)
        gr.Dispose()
        br.Dispose()
        gr = Graphics.FromImage(insideBitmap)
        Dim mytempRect As System.Drawing.Rectangle
        Dim destRect As System.Drawing.Rectangle
        mytempRect = New System.Drawing.Rectangle(0, 0, xBitmap.Width, xBitmap.Height)
        destRect = New System.Drawing.Rectangle(0, 0, insideBitmap.Width, insideBitmap.Height)

        gr.DrawImage(xBitmap, destRect, mytempRect, GraphicsUnit.Pixel)
        TempImage.Dispose()
        xGr.Dispose()
        xBitmap.Dispose()
        gr.Dispose()

        TextToImage = insideBitmap

    End Function


    Public Function GetEncoder(ByVal format As Imaging.ImageFormat) As Imaging.ImageCodecInfo

        ' Returns the first installed codec whose FormatID equals the format's Guid, or Nothing
        ' when none matches.
        Dim codecs As Imaging.ImageCodecInfo() = Imaging.ImageCodecInfo.GetImageDecoders()
        Dim codec As Imaging.ImageCodecInfo
        For Each codec In codecs
            If codec.FormatID = format.Guid Then
                Return codec
            End If
        Next codec
        Return Nothing

    End Function

    ''' <summary>
    ''' Writes xImage as a JPEG using the given quality, which the JPEG codec reads on a 0 to 100
    ''' scale. After a successful save it disposes xImage, so the caller must not use that bitmap
    ''' again.
    ''' </summary>
    Public Sub SaveJpeg(ByRef xImage As Bitmap, ByVal FileName As String, ByVal Quality As Integer)
        Dim jpgEncoder As System.Drawing.Imaging.ImageCodecInfo = GetEncoder(System.Drawing.Imaging.ImageFormat.Jpeg)

        ' Create an Encoder object based on the GUID

        ' for the Quality parameter category.

        Dim myEncoder As System.Drawing.Imaging.Encoder = System.Drawing.Imaging.Encoder.Quality

        ' Create an EncoderParameters object.

        ' An EncoderParameters object has an array of EncoderParameter

        ' objects. In this case, there is only one

        ' EncoderParameter object in the array.

        Dim myEncoderParameters As New System.Drawing.Imaging.EncoderParameters(1)

        ' Save the bitmap as a JPG file with the given quality level.
        Dim myEncoderParameter As New System.Drawing.Imaging.EncoderParameter(myEncoder, Quality)
        ' From here on, any error, such as an unwritable path, jumps to the message box instead of
        ' raising. The bitmap is then left undisposed.
        On Error GoTo noway
        myEncoderParameters.Param(0) = myEncoderParameter
        xImage.Save(FileName, jpgEncoder, myEncoderParameters)
        xImage.Dispose()
        Exit Sub
noway:
        MsgBox("Unable to save file", MsgBoxStyle.Critical, "Error Saving")


    End Sub

    ''' <summary>
    ''' Scales the image to the largest size that fits MaxWidth by MaxHeight while keeping its
    ''' aspect ratio, and enlarges small images too. For 200 by 400 into 100 by 100, the aspect is
    ''' 0.5, so full width would need height 200. Height therefore becomes 100 and width 50.
    ''' SourceImg is neither changed nor disposed.
    ''' </summary>
    Public Function ResizeImage(ByRef SourceImg As Bitmap, ByVal MaxWidth As Integer, ByVal MaxHeight As Integer) As Bitmap
        Dim tmpImage As Bitmap
        Dim destRect As System.Drawing.Rectangle
        Dim mytempRect As System.Drawing.Rectangle
        Dim g As Graphics
        Dim mywidth As Integer
        Dim myheight As Integer
        Dim aspect As Double

        aspect = SourceImg.Width / SourceImg.Height

        mywidth = MaxWidth
        myheight = mywidth / aspect
        If myheight > MaxHeight Then
            myheight = MaxHeight
            mywidth = MaxHeight * aspect
        End If

        tmpImage = New Bitmap(mywidth, myheight, Imaging.PixelFormat.Format32bppArgb)

        mytempRect = New System.Drawing.Rectangle(0, 0, SourceImg.Width, SourceImg.Height)
        destRect = New System.Drawing.Rectangle(0, 0, tmpImage.Width, tmpImage.Height)
        g = Graphics.FromImage(tmpImage)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        g.DrawImage(SourceImg, destRect, mytempRect, GraphicsUnit.Pixel)
        g.Dispose()

        ResizeImage = tmpImage

    End Function

    ''' <summary>
    ''' Returns True only when every pixel in column xPos has alpha 0, whatever its color. The whole
    ''' column is read even after an opaque pixel is found.
    ''' </summary>
    Private Function IsVertTransparent(ByRef xImage As Bitmap, ByVal xPos As Integer) As Boolean
        Dim y As Integer
        Dim ok As Boolean
        ok = True
        For y = 0 To xImage.Height - 1
            If xImage.GetPixel(xPos, y).A <> 0 Then
                ok = False
            End If
        Next

        IsVertTransparent = ok
    End Function

    ''' <summary>
    ''' Same test as IsVertTransparent, applied to row yPos.
    ''' </summary>
    Private Function IsHorizTransparent(ByRef xImage As Bitmap, ByVal yPos As Integer) As Boolean
        Dim x As Integer
        Dim ok As Boolean
        ok = True
        For x = 0 To xImage.Width - 1
            If xImage.GetPixel(x, yPos).A <> 0 Then
                ok = False
            End If
        Next

        IsHorizTransparent = ok
    End Function


    ''' <summary>
    ''' Returns a copy of OrigImage trimmed to the smallest rectangle that holds every pixel with
    ''' nonzero alpha, and returns Nothing for Nothing. Right and bottom end one past the last kept
    ''' column and row, so right minus left is the width. Content in columns 2 to 6 of a 10-wide
    ''' image gives left 2, right 7 and width 5.
    ''' </summary>
    Public Function AutoCropImage(ByRef OrigImage As Bitmap) As Bitmap
        If OrigImage Is Nothing Then
            AutoCropImage = Nothing
            Exit Function
        End If

        Dim top, bottom, left, right As Integer

        ' Each border is found by stepping in from its edge past the fully transparent columns or
        ' rows, so content on the very edge or on both sides of a transparent gap is kept.
        left = 0
        ' find left border
        Do While left < OrigImage.Width AndAlso IsVertTransparent(OrigImage, left)
            left = left + 1
        Loop

        right = OrigImage.Width
        ' find right border
        Do While right > 0 AndAlso IsVertTransparent(OrigImage, right - 1)
            right = right - 1
        Loop

        top = 0
        ' find top border
        Do While top < OrigImage.Height AndAlso IsHorizTransparent(OrigImage, top)
            top = top + 1
        Loop

        bottom = OrigImage.Height
        ' find bottom border
        Do While bottom > 0 AndAlso IsHorizTransparent(OrigImage, bottom - 1)
            bottom = bottom - 1
        Loop

        Dim SourceRect As Rectangle
        Dim DestRect As Rectangle
        ' A fully transparent image leaves right below left, and the Bitmap constructor rejects
        ' the negative width.
        SourceRect = New Rectangle(left, top, right - left, bottom - top)
        DestRect = New Rectangle(0, 0, right - left, bottom - top)
        Dim AutoImage As New Bitmap(right - left, bottom - top, Imaging.PixelFormat.Format32bppArgb)
        Dim g As Graphics
        g = Graphics.FromImage(AutoImage)
        g.DrawImage(OrigImage, DestRect, SourceRect, GraphicsUnit.Pixel)
        g.Dispose()

        AutoCropImage = AutoImage

    End Function


    ''' <summary>
    ''' GDI+ multiplies each pixel as a row vector by this matrix. With these rows, red output is
    ''' xRed times (R+G+B), green is xGreen times the same sum and blue is xBlue times it. Alpha
    ''' passes through unchanged and no offset is added, so black stays black.
    ''' </summary>
    Private Function CreateColorMatrix(ByVal xRed As Single, ByVal xGreen As Single, ByVal xBlue As Single) As ColorMatrix

        Dim colorMatrixElements As Single()() = {New Single() {xRed, xGreen, xBlue, 0, 0}, New Single() {xRed, xGreen, xBlue, 0, 0}, New Single() {xRed, xGreen, xBlue, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {0, 0, 0, 0, 1}}
        CreateColorMatrix = New ColorMatrix(colorMatrixElements)
    End Function

    ''' <summary>
    ''' Draws OrigImage through the tint matrix into a new bitmap of the same size, producing a
    ''' color-tinted grayscale version. The input is only read.
    ''' </summary>
    Public Function ApplyColorMask(ByRef OrigImage As Bitmap, ByVal xColor As Color) As Bitmap

        Dim g As Graphics
        Dim ia As New ImageAttributes()

        If OrigImage Is Nothing Then
            ApplyColorMask = Nothing
            Exit Function
        End If

        ' Each factor maps the mask channel from 0..255 to 0.1..0.35. With a red mask of 255, 0,
        ' 0, a white pixel sums to 3 and becomes 1.05, 0.3, 0.3, which is clamped to full red with
        ' dim green and blue. Lighter pixels therefore take on more of the mask color.
        ia.SetColorMatrix(CreateColorMatrix(CSng(xColor.R / 255 * 0.25 + 0.1), CSng(xColor.G / 255 * 0.25 + 0.1), CSng(xColor.B / 255 * 0.25 + 0.1)))
        Dim tmpImage As Bitmap
        Dim myTempRect As System.Drawing.Rectangle
        tmpImage = New Bitmap(OrigImage.Width, OrigImage.Height, Imaging.PixelFormat.Format32bppArgb)
        g = Graphics.FromImage(tmpImage)
        myTempRect = New System.Drawing.Rectangle(0, 0, OrigImage.Width, OrigImage.Height)
        g.DrawImage(OrigImage, myTempRect, 0, 0, OrigImage.Width, OrigImage.Height, GraphicsUnit.Pixel, ia)
        g.Dispose()

        ApplyColorMask = tmpImage
    End Function


    ''' <summary>
    ''' Draws each line exactly as given and adds no bullet characters. The result is a new bitmap
    ''' that the caller owns.
    ''' </summary>
    Public Function CreateBulletedList(ByVal ImgText As String, _
                               ByVal FontName As String, _
                             ByVal IsBold As Boolean, _
                             ByVal IsItalic As Boolean, _
                             ByVal isUnderline As Boolean, _
                             ByVal FontColor As Color, _
                              ByVal maxWidth As Integer, _
                              ByVal maxHeight As Integer) As Bitmap
        ' use this procedure for drawing the text on a Bitmap
        ' and using the Bitmap as the Background image for the lable.


        If ImgText.Trim = "" Then
            ' As in TextToImage, blank text has nothing to measure and yields Nothing.
            CreateBulletedList = Nothing
            Exit Function
        End If
        ' Split text into single lines
        Dim alltext() As String = Split(ImgText, vbCrLf)
        ' Possibly delete last line of the Splitarray
        If alltext(UBound(alltext)).Trim = "" AndAlso UBound(alltext) > 0 Then
            ReDim Preserve alltext(UBound(alltext) - 1)
        End If


        ' Prepare Variables
        Dim Fontsizelist(15) As Integer
        Dim xWidth, xHeight As Integer
        Dim TempImage As Bitmap
        Dim xGr As Graphics
        Dim myFont As Font
        Dim fntstl As FontStyle
        Dim it, i As Integer

        ' Set up Fontsizes
        TempImage = New Bitmap(1, 1, Imaging.PixelFormat.Format32bppArgb)
        xGr = Graphics.FromImage(TempImage)

        fntstl = FontStyle.Regular
        If IsBold = True Then
            fntstl = fntstl Or FontStyle.Bold
        End If
        If IsItalic = True Then
            fntstl = fntstl Or FontStyle.Italic
        End If
        If isUnderline = True Then
            fntstl = fntstl Or FontStyle.Underline
        End If
        Fontsizelist(0) = 8
        Fontsizelist(1) = 9
        Fontsizelist(2) = 10
        Fontsizelist(3) = 11
        Fontsizelist(4) = 12
        Fontsizelist(5) = 14
        Fontsizelist(6) = 16
        Fontsizelist(7) = 18
        Fontsizelist(8) = 20
        Fontsizelist(9) = 22
        Fontsizelist(10) = 24
        Fontsizelist(11) = 26
        Fontsizelist(12) = 28
        Fontsizelist(13) = 36
        Fontsizelist(14) = 48
        Fontsizelist(15) = 72

        Dim size As SizeF

        xGr.TextRenderingHint = TextRenderingHint.AntiAlias
        xGr.SmoothingMode = SmoothingMode.AntiAlias

        ' Get fontsize
        xWidth = 0
        xHeight = 0
        it = 0
        Do Until xWidth >= maxWidth Or xHeight >= maxHeight Or it > 15
            xWidth = 0
            xHeight = 0
            ' Same fitting as TextToImage, except that lines are measured trimmed and every line is
            ' left-aligned.
            For i = 0 To UBound(alltext)
                myFont = New Font(FontName, Fontsizelist(it), fntstl)
                size = xGr.MeasureString(alltext(i).Trim, myFont)
                myFont.Dispose()
                If size.Width > xWidth Then
                    xWidth = size.Width
                End If
                xHeight = xHeight + size.Height
            Next

            it = it + 1
        Loop
        ' correct it since the final it = it + 1 is not used
        If (it <> 0) Then
            it = it - 1
        End If


        Dim xBitmap As Bitmap
        Dim gr As Graphics
        xBitmap = New Bitmap(xWidth, xHeight, Imaging.PixelFormat.Format32bppArgb)
        gr = Graphics.FromImage(xBitmap)
        gr.InterpolationMode = InterpolationMode.HighQualityBicubic
        gr.TextRenderingHint = TextRenderingHint.AntiAlias
        gr.SmoothingMode = SmoothingMode.AntiAlias
        Dim br As Brush = New SolidBrush(FontColor)
        Dim xPos As Integer
        Dim yPos As Integer


        xPos = 0
        yPos = 0

        For i = 0 To UBound(alltext)
            myFont = New Font(FontName, Fontsizelist(it), fntstl)
            size = xGr.MeasureString(alltext(i).Trim, myFont)
            xPos = 0
            gr.DrawString(alltext(i).Trim, myFont, br, xPos, yPos)
            myFont.Dispose()
            yPos = yPos + size.Height
        Next

        ' Draw Image into maxwidth and maxheight

        Dim actZoom As Double = 1
        If xWidth > maxWidth Then
            actZoom = maxWidth / xWidth
        End If
        If xHeight * actZoom > maxHeight Then
            actZoom = maxHeight / xHeight
        End If
        ' CInt rounds the scaled width and height to whole pixels, so the output may differ by one
        ' pixel from the exact ratio.
        Dim insideBitmap As New Bitmap(CInt(xWidth * actZoom), CInt(xHeight * actZoom), Imaging.PixelFormat.Format32bppArgb)
        gr.Dispose()
        br.Dispose()
        gr = Graphics.FromImage(insideBitmap)
        Dim mytempRect As System.Drawing.Rectangle
        Dim destRect As System.Drawing.Rectangle
        mytempRect = New System.Drawing.Rectangle(0, 0, xBitmap.Width, xBitmap.Height)
        destRect = New System.Drawing.Rectangle(0, 0, insideBitmap.Width, insideBitmap.Height)

        gr.DrawImage(xBitmap, destRect, mytempRect, GraphicsUnit.Pixel)

        ' delete used objects
        TempImage.Dispose()
        xGr.Dispose()
        xBitmap.Dispose()
        gr.Dispose()

        CreateBulletedList = insideBitmap

    End Function

    ''' <summary>
    ''' Trims the string and replaces an empty result with a single space, so MeasureString still
    ''' reports a line height for blank lines in TextToImage.
    ''' </summary>
    Private Function MyTrim(ByVal xString As String) As String
        Dim mytmp As String
        mytmp = xString.Trim
        If mytmp = "" Then
            mytmp = " "
        End If
        MyTrim = mytmp
    End Function


    ''' <summary>
    ''' Draws the word "Trial" in translucent gray over xImage, in place. It picks the largest font
    ''' size, trying 72 points downward, whose measured text fits inside the image. It renders the
    ''' word at that size into a bitmap of the measured size and then stretches that bitmap over the
    ''' whole image.
    ''' </summary>
    Public Sub AddWatermark(ByRef xImage As Bitmap)
        'adds watermark over the image
        Dim TempImage As Bitmap
        Dim xGr As Graphics
        Dim myFont As Font
        Dim size As SizeF
        TempImage = New Bitmap(1, 1, Imaging.PixelFormat.Format32bppArgb)
        xGr = Graphics.FromImage(TempImage)
        Dim xPos, yPos As Integer
        Dim Fontsizelist() As Integer
        Dim it As Integer
        ReDim Fontsizelist(15)
        Fontsizelist(0) = 8
        Fontsizelist(1) = 9
        Fontsizelist(2) = 10
        Fontsizelist(3) = 11
        Fontsizelist(4) = 12
        Fontsizelist(5) = 14
        Fontsizelist(6) = 16
        Fontsizelist(7) = 18
        Fontsizelist(8) = 20
        Fontsizelist(9) = 22
        Fontsizelist(10) = 24
        Fontsizelist(11) = 26
        Fontsizelist(12) = 28
        Fontsizelist(13) = 36
        Fontsizelist(14) = 48
        Fontsizelist(15) = 72
        xGr.InterpolationMode = InterpolationMode.HighQualityBicubic
        xGr.TextRenderingHint = TextRenderingHint.AntiAlias
        xGr.SmoothingMode = SmoothingMode.AntiAlias

        Dim xLeft As Integer = 10000000
        Dim xTop As Integer = 10000000
        it = 15
        ' The huge starting values force at least one measurement, and each pass steps down one
        ' size after measuring. If no size fits, the loop runs past index 0 and the 8-point
        ' measurement is kept.
        Do While (xLeft > xImage.Width Or xTop > xImage.Height) And it > -1
            myFont = New Font("Arial", Fontsizelist(it))
            size = xGr.MeasureString("Trial", myFont)
            xLeft = size.Width
            xTop = size.Height
            it = it - 1
        Loop

        If (it <> 15) Then
            ' Stepping back makes it point at the size whose measurement sits in xLeft and xTop.
            ' For example, if 72 fits at once, it goes from 15 to 14 and back to 15.
            it = it + 1
        End If
        TempImage.Dispose()
        xGr.Dispose()

        Dim xBitmap As Bitmap
        Dim gr As Graphics
        xBitmap = New Bitmap(xLeft, xTop, Imaging.PixelFormat.Format32bppArgb)
        gr = Graphics.FromImage(xBitmap)
        gr.InterpolationMode = InterpolationMode.HighQualityBicubic
        gr.TextRenderingHint = TextRenderingHint.AntiAlias
        gr.SmoothingMode = SmoothingMode.AntiAlias
        myFont = New Font("Arial", Fontsizelist(it))
        ' Alpha 120 out of 255 leaves the picture partly visible through the gray text.
        Dim br As Brush = New SolidBrush(Color.FromArgb(120, 150, 150, 150))
        ' xPos and yPos are never assigned, so the text starts at the top-left corner of its
        ' bitmap.
        gr.DrawString("Trial", myFont, br, xPos, yPos)

        gr.Dispose()
        gr = Graphics.FromImage(xImage)
        Dim mytempRect As System.Drawing.Rectangle


        mytempRect = New System.Drawing.Rectangle(0, 0, xImage.Width, xImage.Height)
        ' Stretching the text bitmap over the full image rectangle makes the word cover the whole
        ' image. Its proportions change unless they already match the image's.
        gr.DrawImage(xBitmap, mytempRect, 0, 0, xBitmap.Width, xBitmap.Height, GraphicsUnit.Pixel)
        gr.Dispose()
        xBitmap.Dispose()

    End Sub


End Module
