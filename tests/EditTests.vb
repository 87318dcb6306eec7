''' <summary>
''' Drives the quick editor (frmQuickEdit) and the full editor (frmBoxOptions) through the Ui
''' module's queued dialog answers, then checks what reached mdlBoxSettings and the picture in
''' frmMain.PictureBox1. In each test the answers are queued with Answer before the toolbar item is
''' clicked. The asserts after PerformClick rely on the modal editor having been answered and closed
''' by then. The OK tests expect the settings to be stored and the box rebuilt. The Cancel tests
''' expect the stored values and the shown picture to stay as they were.
''' </summary>
Public Class EditTests

    ''' <summary>
    ''' With a red top band and a blue title, the top left of the box holds no green; the grey
    ''' "Trial" watermark, which starts at the left edge, adds it.
    ''' </summary>
    Private Function HasWatermarkOverRedTop(ByVal box As Bitmap) As Boolean
        ' Scans the left quarter of the box, from a tenth of its height down to 28% of it. For the
        ' 240x320 box this covers x 0..60 and y 32..90, since CInt(89.6) rounds to 90.
        For x = 0 To box.Width \ 4
            For y = box.Height \ 10 To CInt(box.Height * 0.28)
                ' Pure red and pure blue both have a green value of 0, so any pixel with green of
                ' 40 or more must come from the grey watermark. One such pixel is enough.
                If box.GetPixel(x, y).G >= 40 Then Return True
            Next
        Next
        Return False
    End Function

    <Fact>
    Public Sub QuickEdit_OkStoresTheTextsAndTheBoxIsRebuiltWithThem()
        RunUi(Sub()
                  Dim main = StartProgram()
                  Forms.frmImageGenerator.ShowDialog()
                  ' Clone makes a copy, so the snapshot keeps the old pixels after the box is
                  ' rebuilt into a new image.
                  Dim before = CType(main.PictureBox1.Image.Clone(), Bitmap)
                  Dim quick = Forms.frmQuickEdit
                  Answer(OnForm(quick, Sub()
                                           ' Checks that SetUp copied the stored front title into
                                           ' the field before the field is edited.
                                           Assert.Equal(mdlBoxSettings.FrontTitleText, quick.optFrontTitleText.Text)
                                           ' A two-line title, to check that the line break
                                           ' survives being stored.
                                           quick.optFrontTitleText.Text = "My" & vbCrLf & "Program"
                                           quick.optSideTitleText.Text = "My Program 2.0"
                                           Click(quick.cmdOK)
                                       End Sub))
                  ' Opens the quick editor. The queued step answers it, and the asserts below run
                  ' only after it has closed.
                  main.ToolStripQedit.PerformClick()
                  Assert.False(quick.Cancelled)
                  Assert.Equal("My" & vbCrLf & "Program", mdlBoxSettings.FrontTitleText)
                  Assert.Equal("My Program 2.0", mdlBoxSettings.SideTitleText)
                  Dim after = CType(main.PictureBox1.Image, Bitmap)
                  ' The rebuild keeps the box size, so the pixels can be compared one by one.
                  Assert.Equal(before.Size, after.Size)
                  ' Index i walks the image row by row at (i Mod Width, i \ Width). With a width
                  ' of 300, i = 301 is pixel (1,1). At least one pixel must differ from the
                  ' snapshot.
                  Assert.Contains(Enumerable.Range(0, after.Width * after.Height), Function(i) after.GetPixel(i Mod after.Width, i \ after.Width) <> before.GetPixel(i Mod after.Width, i \ after.Width))
                  main.Close()
              End Sub)
    End Sub

    <Fact>
    Public Sub QuickEdit_CancelLeavesTheSettingsAndThePicture()
        RunUi(Sub()
                  Dim main = StartProgram()
                  Dim shown = main.PictureBox1.Image
                  Dim quick = Forms.frmQuickEdit
                  Answer(OnForm(quick, Sub()
                                           quick.optFrontTitleText.Text = "Changed"
                                           Click(quick.cmdCancel)
                                       End Sub))
                  main.ToolStripQedit.PerformClick()
                  ' Only OK clears Cancelled, so the Cancel path leaves it True.
                  Assert.True(quick.Cancelled)
                  ' The edited title is discarded, and the stored title still holds the value the
                  ' program starts with.
                  Assert.Equal("Virtual 3D" & vbCrLf & "Software Box", mdlBoxSettings.FrontTitleText)
                  ' The same Image object, not just equal pixels, shows that the box was not
                  ' rebuilt at all.
                  Assert.Same(shown, main.PictureBox1.Image)
                  main.Close()
              End Sub)
    End Sub

    <Fact>
    Public Sub FullEdit_OkStoresThePickedColourAndPictureAndBuildsTheChosenSize()
        Dim folder = NewFolder()
        Dim picture = IO.Path.Combine(folder, "shot.png")
        ' Wider than three times its height, so the warp runs out of height before it runs out of strips.
        Using shot As New Bitmap(320, 48)
            ' A solid lime fill, so any single pixel of the stored picture can be checked against
            ' it afterwards.
            Graphics.FromImage(shot).Clear(Color.Lime)
            shot.Save(picture, Imaging.ImageFormat.Png)
        End Using
        RunUi(Sub()
                  Dim main = StartProgram()
                  Dim full = Forms.frmBoxOptions
                  Answer(OnForm(full, Sub()
                                          ' Height 320 and width 240 give the 240x320 size
                                          ' asserted below.
                                          full.optImgHeight.Value = 320
                                          full.optImgWidth.Value = 240
                                          full.optTopSize.Value = 30
                                          full.TabControl1.SelectedTab = full.TabPage2
                                          ' The colour picker is not a Button, so Click reaches
                                          ' its Click handler through OnClick, and that handler
                                          ' opens the colour dialog. The next queued step waits
                                          ' for that dialog, and the step after it waits for this
                                          ' editor to be topmost again.
                                          Click(full.optTopBackgroundCol)
                                      End Sub),
                         OnTitle("Color", Sub(f) PickColor(f, Color.Red)),
                         OnForm(full, Sub()
                                          full.TabControl1.SelectedTab = full.TabPage3
                                          ' Opens the file dialog titled "Open", which the
                                          ' following step fills in with the saved PNG path.
                                          Click(full.optScreenShot.cmdBrowse)
                                      End Sub),
                         OnTitle("Open", Sub(f) FillFileDialog(f, picture)),
                         OnForm(full, Sub() Click(full.cmdOK)))
                  main.ToolStripEditBox.PerformClick()
                  Assert.False(full.Cancelled)
                  ' Colours are compared as ARGB, because Color equality also compares the name
                  ' and known-colour state.
                  Assert.Equal(Color.Red.ToArgb(), mdlBoxSettings.TopBackCol.ToArgb())
                  ' The stored screenshot keeps the file's own 320x48 size and is not scaled.
                  Assert.Equal(New Size(320, 48), mdlBoxSettings.ScreenShot.Size)
                  Assert.Equal(Color.Lime.ToArgb(), mdlBoxSettings.ScreenShot.GetPixel(10, 10).ToArgb())
                  Dim box = CType(main.PictureBox1.Image, Bitmap)
                  Assert.Equal(New Size(240, 320), box.Size)
                  Assert.True(HasWatermarkOverRedTop(box))
                  main.Close()
              End Sub)
        ' The folder is deleted only after RunUi has returned, once every form is closed.
        IO.Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub FullEdit_CancelWritesNothingBack()
        RunUi(Sub()
                  Dim main = StartProgram()
                  Dim full = Forms.frmBoxOptions
                  Answer(OnForm(full, Sub()
                                          full.optTopSize.Value = 30
                                          full.TabControl1.SelectedTab = full.TabPage3
                                          ' PerformClick runs at once inside the step, because
                                          ' removing a picture opens no dialog.
                                          full.optScreenShot.cmdRemove.PerformClick()
                                          Click(full.cmdCancel)
                                      End Sub))
                  main.ToolStripEditBox.PerformClick()
                  Assert.True(full.Cancelled)
                  ' The test expects 20, the starting top size, so the 30 typed into the editor is
                  ' discarded.
                  Assert.Equal(20, mdlBoxSettings.TopSize)
                  ' Remove changed only the selector control, so the stored screenshot is still
                  ' there after Cancel.
                  Assert.NotNull(mdlBoxSettings.ScreenShot)
                  main.Close()
              End Sub)
    End Sub

    <Fact>
    Public Sub FullEdit_RemovedPicturesLeaveNothingAndTheBoxIsStillBuilt()
        RunUi(Sub()
                  Dim main = StartProgram()
                  Dim full = Forms.frmBoxOptions
                  Answer(OnForm(full, Sub()
                                          full.TabControl1.SelectedTab = full.TabPage3
                                          full.optMiddleBackgroundImg.cmdRemove.PerformClick()
                                          full.optScreenShot.cmdRemove.PerformClick()
                                          Click(full.cmdOK)
                                      End Sub))
                  main.ToolStripEditBox.PerformClick()
                  Assert.Null(mdlBoxSettings.BackgroundPic)
                  Assert.Null(mdlBoxSettings.ScreenShot)
                  ' Even without a background picture or a screenshot, the box is built at the
                  ' 300x400 start size.
                  Assert.Equal(New Size(300, 400), main.PictureBox1.Image.Size)
                  ' The window shows the FinalImage object itself.
                  Assert.Same(FinalImage, main.PictureBox1.Image)
                  main.Close()
              End Sub)
    End Sub

End Class
