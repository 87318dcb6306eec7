''' <summary>
''' Checks mdlGraphics functions on small bitmaps that are transparent except for opaque black
''' pixels placed by ClearWith.
''' </summary>
Public Class GraphicsTests

    Private Function ClearWith(ByVal width As Integer, ByVal height As Integer, ByVal ParamArray opaque() As Point) As Bitmap
        ' A new 32bpp ARGB bitmap starts transparent, so only the listed points are opaque.
        Dim picture As New Bitmap(width, height, Imaging.PixelFormat.Format32bppArgb)
        For Each p In opaque
            picture.SetPixel(p.X, p.Y, Color.Black)
        Next
        Return picture
    End Function

    <Fact>
    Public Sub AutoCropImage_KeepsContentOnTheEdgesAndOnBothSidesOfAGap()
        ' Opaque pixels at two opposite corners make the crop bounds the whole 12x10 image.
        Dim edges = AutoCropImage(ClearWith(12, 10, New Point(0, 0), New Point(11, 9)))
        Assert.Equal(New Size(12, 10), edges.Size)
        Assert.Equal(255, edges.GetPixel(0, 0).A)

        Dim gap = AutoCropImage(ClearWith(12, 10, New Point(2, 3), New Point(9, 6)))
        ' The points (2,3) and (9,6) bound a box 9-2+1 = 8 wide and 6-3+1 = 4 high, with corners
        ' at (0,0) and (7,3).
        Assert.Equal(New Size(8, 4), gap.Size)
        Assert.Equal(255, gap.GetPixel(0, 0).A)
        Assert.Equal(255, gap.GetPixel(7, 3).A)
    End Sub

    <Fact>
    Public Sub ShrinkToRightAndLeft_WarpAnImageWithMoreStripsThanHalfItsHeight()
        Dim wide = ClearWith(100, 20, New Point(50, 0))
        Assert.Equal(wide.Size, mdlGraphics.ShrinkToRight(wide, 1).Size)
        Assert.Equal(wide.Size, mdlGraphics.ShrinkToLeft(wide, 1).Size)
    End Sub

    <Fact>
    Public Sub CreateBulletedList_BlankTextGivesNothing()
        ' Text made only of spaces and line breaks yields Nothing.
        Assert.Null(CreateBulletedList(" " & vbCrLf & " ", SystemFonts.DefaultFont.Name, False, False, False, Color.Black, 200, 100))
    End Sub

End Class
