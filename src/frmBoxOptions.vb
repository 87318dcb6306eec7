''' <summary>
''' A modal settings dialog for a box image: SetUp copies the shared settings (final size,
''' background, shrink direction, and the top, middle, bottom and side sections' colours, text,
''' fonts, images, alignments and margins) into the form's controls, and the OK handler copies every
''' control back into the same settings. The caller should run SetUp before showing the form, so the
''' controls start from the current values. Cancel closes without writing anything back. The image
''' height limits the width through AdjustMaxWidth, re-run whenever the height changes. Cancelled is
''' set to False only by OK.
''' </summary>
Public Class frmBoxOptions

    ''' <summary>
    ''' Becomes False when OK is pressed; Cancel and closing the window leave it unchanged, so a
    ''' caller reading it must give it its starting value itself.
    ''' </summary>
    Public Cancelled As Boolean

    Private Sub frmBoxOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Fills every control from the shared settings, in the order the OK handler reads them back,
    ''' so a round trip with no edits returns the same values apart from alignment text, which is
    ''' reduced to one letter.
    ''' </summary>
    Public Sub SetUp()

        ' Lifts the width limit first, so that assigning the stored width is not checked against a
        ' smaller limit left over from an earlier height.
        optImgWidth.Maximum = 300000
        optImgWidth.Value = FinalImgWidth
        optImgHeight.Value = FinalImgHeight
        optBackgroundCol.SetColor(BackgroundColor)
        ' The two shrink options are always set as a pair, so exactly one of them is checked.
        If ShrinkingToRight = True Then optShrinkLeft.Checked = False : optShrinkRight.Checked = True Else optShrinkLeft.Checked = True : optShrinkRight.Checked = False
        optTopSize.Value = TopSize
        optTopBackgroundCol.SetColor(TopBackCol)
        optTopTextOrImage.SetText(FrontTitleText)
        optTopTextOrImage.SetFontColor(TopFontCol)
        optTopTextOrImage.SetImage(FrontTitleLogo)
        optTopTextOrImage.SetFontName(FrontTitleFontName)
        optTopTextOrImage.SetIsBold(FrontTitleIsBold)
        optTopTextOrImage.SetIsItalic(FrontTitleIsItalic)
        optTopTextOrImage.SetIsUnderline(FrontTitleIsUnderline)
        ' The section's mode is passed as the literal "Text" or "Image", and the OK handler
        ' compares against the same "Text" string.
        If FrontTitleIsText = True Then optTopTextOrImage.SetImageType("Text") Else optTopTextOrImage.SetImageType("Image")
        ' Alignments are stored as a single letter and turned back into display text here.
        optTopLogoHorizAlign.Text = AlignmentToString(FrontLogoAlign)
        optTopLogoVertAlign.Text = AlignmentToString(FrontLogoVertAlign)
        optTopLogoMargin.Value = FrontLogoMargin
        optMiddleBackgroundImg.SetImage(BackgroundPic)
        optScreenShot.SetImage(ScreenShot)
        optMaskColor.SetColor(MiddleMaskColor)
        optApplyMaskToBackground.Checked = ColorMaskBackground
        optApplyColorMaskToScreenshot.Checked = ColorMaskScreenshot
        optMiddleTextOrImage.SetText(MiddleImageText)
        optMiddleTextOrImage.SetFontColor(MiddleImageFontCol)
        optMiddleTextOrImage.SetImage(MiddleImage)
        optMiddleTextOrImage.SetFontName(MiddleImageFontName)
        optMiddleTextOrImage.SetIsBold(MiddleImageIsBold)
        optMiddleTextOrImage.SetIsItalic(MiddleImageIsItalic)
        optMiddleTextOrImage.SetIsUnderline(MiddleImageIsUnderline)
        If MiddleImageIsText = True Then optMiddleTextOrImage.SetImageType("Text") Else optMiddleTextOrImage.SetImageType("Image")
        optMiddleHorizAlign.Text = AlignmentToString(MiddleImageAlign)
        optMiddleVertAlign.Text = AlignmentToString(MiddleImageVertAlign)
        optMiddleMargin.Value = MiddleImageMargin
        optBottomSize.Value = BottomSize
        optBottomBackCol.SetColor(BottomBackCol)
        optBottomTextOrImage.SetText(BottomTitleText)
        optBottomTextOrImage.SetFontColor(BottomFontCol)
        optBottomTextOrImage.SetImage(BottomTitleLogo)
        optBottomTextOrImage.SetFontName(BottomTitleFontName)
        optBottomTextOrImage.SetIsBold(BottomTitleIsBold)
        optBottomTextOrImage.SetIsItalic(BottomTitleIsItalic)
        optBottomTextOrImage.SetIsUnderline(BottomTitleIsUnderline)
        If BottomTitleIsText = True Then optBottomTextOrImage.SetImageType("Text") Else optBottomTextOrImage.SetImageType("Image")
        optBottomHorizAlign.Text = AlignmentToString(BottomLogoAlign)
        optBottomVertAlign.Text = AlignmentToString(BottomLogoVertAlign)
        optBottomMargin.Value = BottomLogoMargin
        optSideThickness.Value = Thickness
        optSideDarkness.Value = SideDarkness
        optSideTextOrImage.SetText(SideTitleText)
        optSideTextOrImage.SetFontColor(SideFontCol)
        optSideTextOrImage.SetImage(SideTitleLogo)
        optSideTextOrImage.SetFontName(SideTitleFontName)
        optSideTextOrImage.SetIsBold(SideTitleIsBold)
        optSideTextOrImage.SetIsItalic(SideTitleIsItalic)
        optSideTextOrImage.SetIsUnderline(SideTitleIsUnderline)
        If SideTitleIsText = True Then optSideTextOrImage.SetImageType("Text") Else optSideTextOrImage.SetImageType("Image")
        optSideAlignment.Text = AlignmentToString(SideLogoAlign)

        ' Called explicitly because assigning a height equal to the control's current value raises
        ' no ValueChanged, which would leave the 300000 limit in place.
        AdjustMaxWidth()

    End Sub

    ''' <summary>
    ''' Writes every control back into the shared settings, marks the dialog as not cancelled and
    ''' closes it.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        FinalImgWidth = optImgWidth.Value
        FinalImgHeight = optImgHeight.Value
        BackgroundColor = optBackgroundCol.SelectedColor()
        ' Only the right option is read: unchecked means shrinking to the left.
        ShrinkingToRight = optShrinkRight.Checked
        TopSize = optTopSize.Value
        TopBackCol = optTopBackgroundCol.SelectedColor()
        FrontTitleText = optTopTextOrImage.GetText
        TopFontCol = optTopTextOrImage.GetFontColor
        FrontTitleLogo = optTopTextOrImage.GetImage
        FrontTitleFontName = optTopTextOrImage.GetFontName
        FrontTitleIsBold = optTopTextOrImage.GetIsBold
        FrontTitleIsItalic = optTopTextOrImage.GetIsItalic
        FrontTitleIsUnderline = optTopTextOrImage.GetIsUnderline
        ' Any mode other than exactly "Text" is stored as an image.
        FrontTitleIsText = (optTopTextOrImage.GetImageType = "Text")
        ' Keeps only the uppercased first character of the chosen text, e.g. "Left" becomes "L",
        ' so choices sharing a first letter are stored alike.
        FrontLogoAlign = StrLeft(optTopLogoHorizAlign.Text, 1).ToUpper
        FrontLogoVertAlign = StrLeft(optTopLogoVertAlign.Text, 1).ToUpper
        FrontLogoMargin = optTopLogoMargin.Value
        BackgroundPic = optMiddleBackgroundImg.Image
        ScreenShot = optScreenShot.Image
        MiddleMaskColor = optMaskColor.SelectedColor()
        ColorMaskBackground = optApplyMaskToBackground.Checked
        ColorMaskScreenshot = optApplyColorMaskToScreenshot.Checked
        MiddleImageText = optMiddleTextOrImage.GetText
        MiddleImageFontCol = optMiddleTextOrImage.GetFontColor
        MiddleImage = optMiddleTextOrImage.GetImage
        MiddleImageFontName = optMiddleTextOrImage.GetFontName
        MiddleImageIsBold = optMiddleTextOrImage.GetIsBold
        MiddleImageIsItalic = optMiddleTextOrImage.GetIsItalic
        MiddleImageIsUnderline = optMiddleTextOrImage.GetIsUnderline
        MiddleImageIsText = (optMiddleTextOrImage.GetImageType = "Text")
        MiddleImageAlign = StrLeft(optMiddleHorizAlign.Text, 1).ToUpper
        MiddleImageVertAlign = StrLeft(optMiddleVertAlign.Text, 1).ToUpper
        MiddleImageMargin = optMiddleMargin.Value
        BottomSize = optBottomSize.Value
        BottomBackCol = optBottomBackCol.SelectedColor()
        BottomTitleText = optBottomTextOrImage.GetText
        BottomFontCol = optBottomTextOrImage.GetFontColor
        BottomTitleLogo = optBottomTextOrImage.GetImage
        BottomTitleFontName = optBottomTextOrImage.GetFontName
        BottomTitleIsBold = optBottomTextOrImage.GetIsBold
        BottomTitleIsItalic = optBottomTextOrImage.GetIsItalic
        BottomTitleIsUnderline = optBottomTextOrImage.GetIsUnderline
        BottomTitleIsText = (optBottomTextOrImage.GetImageType = "Text")
        BottomLogoAlign = StrLeft(optBottomHorizAlign.Text, 1).ToUpper
        BottomLogoVertAlign = StrLeft(optBottomVertAlign.Text, 1).ToUpper
        BottomLogoMargin = optBottomMargin.Value
        Thickness = optSideThickness.Value
        SideDarkness = optSideDarkness.Value
        SideTitleText = optSideTextOrImage.GetText
        SideFontCol = optSideTextOrImage.GetFontColor
        SideTitleLogo = optSideTextOrImage.GetImage
        SideTitleFontName = optSideTextOrImage.GetFontName
        SideTitleIsBold = optSideTextOrImage.GetIsBold
        SideTitleIsItalic = optSideTextOrImage.GetIsItalic
        SideTitleIsUnderline = optSideTextOrImage.GetIsUnderline
        SideTitleIsText = (optSideTextOrImage.GetImageType = "Text")
        SideLogoAlign = StrLeft(optSideAlignment.Text, 1).ToUpper
        ' Set only after all values are copied, just before closing.
        Me.Cancelled = False

        Me.Close()

    End Sub



    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        optShrinkLeft.Checked = True
        optShrinkRight.Checked = False
    End Sub

    ''' <summary>
    ''' Selects the left option as soon as the mouse is pressed on the picture, and the Click
    ''' handler repeats it; both keep the two options mutually exclusive.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        optShrinkLeft.Checked = True
        optShrinkRight.Checked = False
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        optShrinkRight.Checked = True
        optShrinkLeft.Checked = False
    End Sub

    ''' <summary>
    ''' Same as the left picture, but selects shrinking to the right.
    ''' </summary>
    Private Sub PictureBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseDown
        optShrinkRight.Checked = True
        optShrinkLeft.Checked = False
    End Sub

    ''' <summary>
    ''' Caps the width at four times the height, e.g. a height of 500 allows a width of at most
    ''' 2000.
    ''' </summary>
    Private Sub AdjustMaxWidth()
        optImgWidth.Maximum = (optImgHeight.Value / 2) * 8
    End Sub

    ''' <summary>
    ''' Keeps the width limit in step with every height change, including the one made inside SetUp.
    ''' </summary>
    Private Sub optImgHeight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optImgHeight.ValueChanged

        AdjustMaxWidth()

    End Sub

    ''' <summary>
    ''' Closes without touching the shared settings or Cancelled, so edits made in the form are
    ''' discarded.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub
End Class
